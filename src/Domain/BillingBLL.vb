Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' Billing data that other screens use.
    ''' </summary>
    Public Class BillingBLL

        ''' <summary>
        ''' The billing counters of a hospital: CN_CODE and CNC_DESC.
        ''' </summary>
        Public Function GetCounter(ByVal hospitalCode As String) As DataTable
            Return Fill("SELECT CN_CODE, CNC_DESC FROM BILLING_COUNTER WHERE HOSPITAL_CODE = @p0 ORDER BY CNC_DESC", hospitalCode)
        End Function

    End Class

End Namespace
