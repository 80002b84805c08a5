' Lets a user view and edit the lab result parameter settings for the hospital and lab held in
' session. On the first request, Page_Load fills three lookup dropdowns and then copies a
' LABParameterSettingDTO into the form, so the saved values can select items that are already
' bound. Later postbacks change nothing until btSave_Click rebuilds a new DTO from the same
' controls and sends it to the lab business layer. Each handler logs any exception with the method
' name and request URL, and shows the user only a generic message through a client script.
Imports Cylaza.Sysatro.CAS.Core
Imports System.Configuration
Imports System.Math
Imports System.Web.HttpContext
Imports System
Imports System.Web.UI
Imports System.Reflection

Partial Class LabResult_LabResultParameterscreen
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' One instance per page object, and a new page object is built for each request, so no state
    ''' is shared between requests.
    ''' </summary>
    Dim _genFun As New GenFunction
    Dim _LabBLL As New Cylaza.Sysatro.CAS.Domain.LabResultBLL

    ''' <summary>
    ''' Work runs only on the first GET; on postbacks the controls keep their values from view state
    ''' and posted form data, so the database is not read again.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim DisplayAutoVerification As String
        If Page.IsPostBack = False Then
            Try
                ' Runs before any data access, so the Session("HoCode") and Session("LbCode")
                ' values used below are checked first.
                _genFun.CheckSession()
                ' Must run before LoadParameters: setting Value on a dropdown only selects an item
                ' if its bound items already contain that value.
                Me.LoadDropDowns()
                Me.LoadParameters()
                ' A missing key gives Nothing and is treated as "0". Any value other than exactly
                ' "1" leaves both auto-verification sections with the display style they have in
                ' markup.
                DisplayAutoVerification = ConfigurationManager.AppSettings("DisplayAutoVerificationLabResult")
                If IsNothing(DisplayAutoVerification) Then
                    DisplayAutoVerification = "0"
                End If
                If DisplayAutoVerification = "1" Then
                    Me.ResultAutoVerifyDiv1.Style.Remove("display")
                    Me.ResultAutoVerifyDiv2.Style.Remove("display")
                End If
                ' Called here and again after a successful save, so the patient-calling combobox
                ' script sees the server-set values both times.
                _genFun.RunScript(Me, "setPatientCallingCombobox();", True)
            Catch ex As Exception
                _genFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & Current.Request.RawUrl, ex, "", "")
                _genFun.RunScript(Me, "ShowError('Error','Error on page load');", False)

            End Try
        End If

    End Sub


    ''' <summary>
    ''' Load being drop downs
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadDropDowns()

        ' Each of the three lists binds its text to a description column and its value to a code
        ' column. Those codes are what LoadParameters selects and btSave_Click saves.
        Dim _billingBLL As New Cylaza.Sysatro.CAS.Domain.BillingBLL
        Dim _dt As DataTable = _billingBLL.GetCounter(Session("HoCode"))
        Me.cmbInpatientbillCounter.DataSource = _dt
        Me.cmbInpatientbillCounter.DataTextField = "CNC_DESC"
        Me.cmbInpatientbillCounter.DataValueField = "CN_CODE"
        Me.cmbInpatientbillCounter.DataBind()
        _dt.Clear()
        ' The variable is pointed at a new table from the lab layer. Clear only empties the
        ' previous table's rows after it has been bound.
        _dt = _LabBLL.GetDefaultLab
        Me.cmbDefaultLab.DataSource = _dt
        Me.cmbDefaultLab.DataTextField = "BCC_DESC"
        Me.cmbDefaultLab.DataValueField = "OU_CODE"
        Me.cmbDefaultLab.DataBind()
        _dt.Clear()
        ' Technicians are requested with two empty filter arguments.
        _dt = _LabBLL.GetLabTechnician("", "")
        Me.cmbDefaultLabTechMechine.DataSource = _dt
        Me.cmbDefaultLabTechMechine.DataTextField = "LTC_DESC"
        Me.cmbDefaultLabTechMechine.DataValueField = "LT_CODE"
        Me.cmbDefaultLabTechMechine.DataBind()
    End Sub

    ''' <summary>
    ''' this function loads parameters
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadParameters()
        Try
            ' One settings record is keyed by the session's hospital code and lab code. Yes/no
            ' style settings are copied straight across, and some pass through CStr to become
            ' strings.
            Dim _LabParamDTO As LABParameterSettingDTO = _LabBLL.GetLabParameter(Session("HoCode"), Session("LbCode"))

            With _LabParamDTO
                Me.cmbAgeRequired.Value = .AgeRequired
                Me.cmbservicenosearch.Value = CStr(.EnableSrvceNosearch)
                ' IIf evaluates both branches before choosing. A DBNull default becomes "", which
                ' matches no item and leaves the dropdown unselected.
                Me.cmbDefaultLab.Value = IIf(IsDBNull(.DefaultLab), "", .DefaultLab)
                Me.cmbDefaultLabTechMechine.Value = IIf(IsDBNull(.DefaultLabTechnician), "", .DefaultLabTechnician)
                Me.cmbFromBilling.Value = CStr(.SCFromBilling)
                Me.cmbInpatientbillCounter.Value = .IPBillCounter
                Me.cmbMechineResultForEntryUse.Value = CStr(.AllowMechineResltForEntryUser)
                Me.cmbPanicAlert.Value = CStr(.ShwPanicAlert)
                Me.cmbResultVerification.Value = .ResultVerification
                Me.cmbSamNoGenType.Value = .SampNoGenType
                Me.cmbgroupWiseView.Value = .GroupwiseView
                Me.cmbSampleCollectionRequi.Value = .SCRequired
                Me.cmbSampleNoGen.Value = .SampNoGeneration
                Me.cmbShowSampleAsMarked.Value = .ShowAllSampAsMarked
                Me.cmbWorkListRequired.Value = CStr(.WorkListRequired)
                Me.cmbHispathSampleNo.Value = .HistoPathoSamNoGen
                Me.cmbOutsideResultEntry.Value = .OutsideResultEntry
                Me.cmbPageBreakPrint.Value = CStr(.PrintPageBreak)
                Me.cmbPrintstatusRV.Value = .PrintStatusRV
                Me.txtdisDuration.Value = .PendingProDispDuration
                Me.txtDoubleVerificationCaption.Value = .DblVerfiTestCaption.Trim
                ' A zero count is shown as a blank box rather than "0". On save Val turns that
                ' blank back into 0, so a stored 0 round-trips as empty.
                Me.txtInterfaceFrmDate.Value = IIf(.InterfaceFrmDateBeforeCrnDate = 0, "", .InterfaceFrmDateBeforeCrnDate)
                Me.txtlastresultdays.Value = IIf(.LastResultDetlDays = 0, "", .LastResultDetlDays)
                Me.txtResultDeliveryRemark.Value = .DefltResultDelvRemarks.Trim
                Me.txtResultPrintFooter.Value = .ResultPrintFooterNote.Trim
                Me.txttestresultduration.Value = IIf(.TestResultDispFromCrntDate = 0, "", .TestResultDispFromCrntDate)
                ' These hidden fields carry values the user does not edit, so btSave_Click can
                ' send them back unchanged.
                Me.hidBilCounterpresent.Value = .BillCounterPresent
                Me.cmbOrganismGrpWiseAntiBioEntry.Value = CStr(.OrgGrpWiseAntiEntry)
                Me.cmbResultDeliveryInResultPrint.Value = CStr(.ResltDelInResltPrint)
                Me.HidBilCounter.Value = .LBCode
                Me.cmbAccAuthRequired.Value = .AcceAuthRequired
                Me.cmbblcksmple.Value = .blcksampleforpendingopbill
                Me.cmbHistoSeparate.Value = .HistoPathologySeparateList
                Me.cmbPanicDrView.Value = .PanicResultAfterDRview
                Me.cmbShowInterpretation.Value = .ShowInterpretation
                Me.cmbPageNumResult.Value = .ShowPagenumber
                Me.cmbIntubatorConcentration.Value = .MinintubatorConcentrationYN




                ' The page-number options block is shown only when the setting is "Y". The choice
                ' is made from the value just loaded, so it matches the dropdown on first display.
                If Me.cmbPageNumResult.Value = "Y" Then
                    _genFun.RunScript(Me, " $('#pagenum').css('display', 'block');", True)
                Else
                    _genFun.RunScript(Me, "  $('#pagenum').css('display', 'none');", True)
                End If

                ' At most one of the two checkboxes is ticked. A stored value other than "BNW" or
                ' "CON" leaves both unticked.
                If .ShowPagenumbertype = "BNW" Then
                    Me.chkBWR.Checked = True
                ElseIf .ShowPagenumbertype = "CON" Then
                    Me.chkCon.Checked = True
                End If

                Me.cmbSendSMSResultReady.Value = .SendSMSResultReady
                Me.cmbformatformpathology.Value = .formattedformpathologist
                Me.cmbCancelReason.Value = CStr(.ShowCancelReason)
                Me.cmbPatientCalling.Value = .CallPatient
                ' The call-mode list is enabled and given its stored value only when patient
                ' calling is "Y". Otherwise it gets the disabled attribute and no stored value is
                ' applied.
                If .CallPatient = "Y" Then
                    Me.cmbModeOFCall.Attributes.Remove("disabled")
                    Me.cmbModeOFCall.Value = .CallMode
                Else
                    Me.cmbModeOFCall.Attributes.Add("disabled", "disabled")
                End If
                Me.cmbAutoRsltVerify.Value = .AutoResultVerify
                Me.cmbTGFiltering.Value = CStr(.TestGroupWiseFilter)
                Me.cmbCheckedUsMechResult.Value = CStr(.CheckedUserForMacineResultPrint)

            End With

        Catch ex As Exception
            ' Errors here are caught so that Page_Load still reaches its own config and script
            ' steps after a failed parameter load.
            _genFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','Error on loading parameters');", False)
        End Try
    End Sub

    Protected Sub btSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSave.Click
        Try
            _genFun.CheckSession()
            ' A new DTO is filled only from the posted controls and session, not from the loaded
            ' record. Any property not assigned below keeps the DTO's default.
            Dim _LabParamDTO As New LABParameterSettingDTO
            With _LabParamDTO
                .AgeRequired = Me.cmbAgeRequired.Value
                .EnableSrvceNosearch = Me.cmbservicenosearch.Value
                .AllowMechineResltForEntryUser = Me.cmbMechineResultForEntryUse.Value
                .BillCounterPresent = Me.hidBilCounterpresent.Value
                .DblVerfiTestCaption = Me.txtDoubleVerificationCaption.Value.Trim
                ' SelectedIndex of -1 means no item is selected, and then an empty code is sent
                ' instead of the control's value.
                .DefaultLab = IIf(Me.cmbDefaultLab.SelectedIndex > -1, Me.cmbDefaultLab.Value, "")
                .DefaultLabTechnician = IIf(Me.cmbDefaultLabTechMechine.SelectedIndex > -1, Me.cmbDefaultLabTechMechine.Value, "")
                .DefltResultDelvRemarks = Me.txtResultDeliveryRemark.Value.Trim
                .HistoPathoSamNoGen = Me.cmbHispathSampleNo.Value
                ' Val reads leading digits and ignores trailing text. For example, "7 days" gives
                ' 7, and "" or "abc" gives 0.
                .InterfaceFrmDateBeforeCrnDate = Val(Me.txtInterfaceFrmDate.Value.Trim)
                .IPBillCounter = IIf(Me.cmbInpatientbillCounter.SelectedIndex > -1, Me.cmbInpatientbillCounter.Value, "")
                .LastResultDetlDays = Val(Me.txtlastresultdays.Value.Trim)
                ' Hospital, user and lab codes come from session, not from the form, so a posted
                ' form cannot change which record is written.
                .MultiHospitalCode = CStr(Session("HoCode"))
                .OrgGrpWiseAntiEntry = Me.cmbOrganismGrpWiseAntiBioEntry.Value
                .PendingProDispDuration = Val(Me.txtdisDuration.Value.Trim)
                .ResltDelInResltPrint = Me.cmbResultDeliveryInResultPrint.Value
                .ResultPrintFooterNote = Me.txtResultPrintFooter.Value.Trim
                .ResultVerification = Me.cmbResultVerification.Value
                .SampNoGeneration = Me.cmbSampleNoGen.Value
                .SampNoGenType = Me.cmbSamNoGenType.Value
                .GroupwiseView = Me.cmbgroupWiseView.Value
                .SCFromBilling = Me.cmbFromBilling.Value
                .SCRequired = Me.cmbSampleCollectionRequi.Value
                .ShowAllSampAsMarked = Me.cmbShowSampleAsMarked.Value
                .ShwPanicAlert = Me.cmbPanicAlert.Value
                .TestResultDispFromCrntDate = Val(Me.txttestresultduration.Value.Trim)
                .UserCode = CStr(Session("UserCode"))
                .WorkListRequired = Me.cmbWorkListRequired.Value
                .Ou_Code = Session("LbCode")
                ' Written back from the hidden field that LoadParameters filled from the same
                ' property.
                .LBCode = Me.HidBilCounter.Value
                .PrintPageBreak = Me.cmbPageBreakPrint.Value
                .AcceAuthRequired = Me.cmbAccAuthRequired.Value
                .blcksampleforpendingopbill = Me.cmbblcksmple.Value
                .HistoPathologySeparateList = Me.cmbHistoSeparate.Value
                .PanicResultAfterDRview = Me.cmbPanicDrView.Value
                .ShowInterpretation = Me.cmbShowInterpretation.Value
                .ShowPagenumber = Me.cmbPageNumResult.Value
                .MinintubatorConcentrationYN = Me.cmbIntubatorConcentration.Value
                .OutsideResultEntry = CChar(Me.cmbOutsideResultEntry.Value)

                ' The BNW checkbox wins if both are ticked. If neither is ticked, the page-number
                ' type is not assigned.
                If Me.chkBWR.Checked = True Then
                    .ShowPagenumbertype = "BNW"
                ElseIf Me.chkCon.Checked = True Then
                    .ShowPagenumbertype = "CON"
                End If
                .SendSMSResultReady = Me.cmbSendSMSResultReady.Value
                .formattedformpathologist = Me.cmbformatformpathology.Value
                .ShowCancelReason = CChar(Me.cmbCancelReason.Value)
                .CallPatient = Me.cmbPatientCalling.Value
                .CallMode = Me.cmbModeOFCall.Value
                .AutoResultVerify = Me.cmbAutoRsltVerify.Value
                .TestGroupWiseFilter = Me.cmbTGFiltering.Value
                .PrintStatusRV = Me.cmbPrintstatusRV.Value
                .CheckedUserForMacineResultPrint = Me.cmbCheckedUsMechResult.Value

            End With
            ' Runs before the main save, with no arguments. A false result only shows an error,
            ' and the parameter save below still runs.
            Dim MicrobiologySuccess As Boolean = _LabBLL.SaveMicrobiologySettings()
            If MicrobiologySuccess = False Then
                _genFun.RunScript(Me, "ShowError('Error','Failed to save microbiology settings ')", True)
            End If



            ' Success shows an info message and re-runs the patient-calling script. A false result
            ' or an exception shows an error instead.
            Dim Success As Boolean = _LabBLL.SaveParameters(_LabParamDTO)
            If Success = True Then
                _genFun.RunScript(Me, "ShowError('Info','Data saved successfully ');setPatientCallingCombobox();", False)
            Else
                _genFun.RunScript(Me, "ShowError('Error','Error on saving parameters');", False)
            End If
        Catch ex As Exception
            ' The catch also covers failures inside the DTO assignments, such as a CChar
            ' conversion, so nothing is saved when one of them throws.
            _genFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','Error on save parameters');", False)
        End Try
    End Sub

End Class
