Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>
    ''' The lab result parameters of one hospital and lab, as the parameter screen reads and sets them.
    ''' </summary>
    Public Class LABParameterSettingDTO

        ' Keys of the row: hospital and lab, and the user who saved it.
        Public Property MultiHospitalCode As String = ""
        ''' <summary>
        ''' Together with MultiHospitalCode, this is the key that GetLabParameter looks up and that
        ''' the ON CONFLICT clause of SaveParameters matches, so saving an existing pair updates its
        ''' row.
        ''' </summary>
        Public Property Ou_Code As String = ""
        ''' <summary>
        ''' The save test expects this column to hold the signed-in user's code after a save, such
        ''' as USAVE.
        ''' </summary>
        Public Property UserCode As String = ""

        ' Default lab and technician are DBNull where none is stored.
        Public Property DefaultLab As Object = DBNull.Value
        ''' <summary>
        ''' Typed Object so that GetLabParameter copies the column as it is, DBNull included, where
        ''' every other type skips a NULL.
        ''' </summary>
        Public Property DefaultLabTechnician As Object = DBNull.Value

        ' Numbers of days, hours or results.
        Public Property PendingProDispDuration As Integer
        Public Property InterfaceFrmDateBeforeCrnDate As Integer
        ''' <summary>
        ''' A NULL column leaves 0 here; the open test shows a stored 0 in LastResultDetlDays as an
        ''' empty text box.
        ''' </summary>
        Public Property LastResultDetlDays As Integer
        Public Property TestResultDispFromCrntDate As Integer

        ' One-letter choices.
        Public Property EnableSrvceNosearch As Char
        ''' <summary>
        ''' With no row, these keep Char's default, Chr(0), rather than any letter.
        ''' </summary>
        Public Property SCFromBilling As Char
        Public Property AllowMechineResltForEntryUser As Char
        Public Property ShwPanicAlert As Char
        Public Property WorkListRequired As Char
        Public Property PrintPageBreak As Char
        ''' <summary>
        ''' In the save test, posting cmbOrganismGrpWiseAntiBioEntry as N stores N both here and in
        ''' MICROBIOLOGY_SETTING.
        ''' </summary>
        Public Property OrgGrpWiseAntiEntry As Char
        Public Property ResltDelInResltPrint As Char
        Public Property OutsideResultEntry As Char
        Public Property ShowCancelReason As Char
        Public Property TestGroupWiseFilter As Char
        Public Property CheckedUserForMacineResultPrint As Char

        ' Text and code choices.
        Public Property LBCode As String = ""
        Public Property AgeRequired As String = ""
        ''' <summary>
        ''' Holds a CN_CODE from BillingBLL.GetCounter, and the screen preselects that counter.
        ''' </summary>
        Public Property IPBillCounter As String = ""
        Public Property ResultVerification As String = ""
        Public Property SampNoGenType As String = ""
        Public Property GroupwiseView As String = ""
        Public Property SCRequired As String = ""
        Public Property SampNoGeneration As String = ""
        Public Property ShowAllSampAsMarked As String = ""
        Public Property HistoPathoSamNoGen As String = ""
        Public Property PrintStatusRV As String = ""
        Public Property DblVerfiTestCaption As String = ""
        Public Property DefltResultDelvRemarks As String = ""
        ''' <summary>
        ''' The tests show the screen trimming this text both when shown and when saved, so "
        ''' Printed here " is stored as "Printed here".
        ''' </summary>
        Public Property ResultPrintFooterNote As String = ""
        Public Property BillCounterPresent As String = ""
        Public Property AcceAuthRequired As String = ""
        Public Property blcksampleforpendingopbill As String = ""
        Public Property HistoPathologySeparateList As String = ""
        Public Property PanicResultAfterDRview As String = ""
        Public Property ShowInterpretation As String = ""
        Public Property ShowPagenumber As String = ""
        Public Property ShowPagenumbertype As String = ""
        Public Property MinintubatorConcentrationYN As String = ""
        Public Property SendSMSResultReady As String = ""
        Public Property formattedformpathologist As String = ""
        Public Property CallPatient As String = ""
        Public Property CallMode As String = ""
        Public Property AutoResultVerify As String = ""

    End Class

End Namespace
