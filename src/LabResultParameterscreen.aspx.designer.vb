Option Strict On
Option Explicit On

Partial Public Class LabResult_LabResultParameterscreen

    '''<summary>
    '''scripmanager1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents scripmanager1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''hidBilCounterpresent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidBilCounterpresent As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''cmbDefaultLab control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbDefaultLab As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbAgeRequired control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbAgeRequired As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''txtlastresultdays control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtlastresultdays As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txttestresultduration control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txttestresultduration As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''cmbservicenosearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbservicenosearch As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbPrintstatusRV control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbPrintstatusRV As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbInpatientbillCounter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbInpatientbillCounter As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbResultVerification control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbResultVerification As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''txtdisDuration control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtdisDuration As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''cmbShowInterpretation control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbShowInterpretation As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbTGFiltering control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbTGFiltering As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbFromBilling control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbFromBilling As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbSampleNoGen control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbSampleNoGen As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbShowSampleAsMarked control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbShowSampleAsMarked As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbAccAuthRequired control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbAccAuthRequired As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbblcksmple control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbblcksmple As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbSampleCollectionRequi control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbSampleCollectionRequi As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbSamNoGenType control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbSamNoGenType As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''txtInterfaceFrmDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtInterfaceFrmDate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''cmbgroupWiseView control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbgroupWiseView As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbWorkListRequired control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbWorkListRequired As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbPanicAlert control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbPanicAlert As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''txtResultDeliveryRemark control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtResultDeliveryRemark As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''cmbPageBreakPrint control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbPageBreakPrint As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbPageNumResult control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbPageNumResult As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''chkBWR control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkBWR As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    '''<summary>
    '''chkCon control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkCon As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    '''<summary>
    '''pagenum control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pagenum As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''cmbSendSMSResultReady control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbSendSMSResultReady As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbformatformpathology control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbformatformpathology As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbOutsideResultEntry control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbOutsideResultEntry As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbPatientCalling control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbPatientCalling As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbModeOFCall control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbModeOFCall As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbMechineResultForEntryUse control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbMechineResultForEntryUse As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbCheckedUsMechResult control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbCheckedUsMechResult As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbResultDeliveryInResultPrint control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbResultDeliveryInResultPrint As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''txtDoubleVerificationCaption control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtDoubleVerificationCaption As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''txtResultPrintFooter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtResultPrintFooter As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''cmbPanicDrView control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbPanicDrView As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbCancelReason control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbCancelReason As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbIntubatorConcentration control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbIntubatorConcentration As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbDefaultLabTechMechine control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbDefaultLabTechMechine As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''ResultAutoVerifyDiv1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ResultAutoVerifyDiv1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''cmbAutoRsltVerify control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbAutoRsltVerify As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''ResultAutoVerifyDiv2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ResultAutoVerifyDiv2 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''cmbOrganismGrpWiseAntiBioEntry control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbOrganismGrpWiseAntiBioEntry As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbHispathSampleNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbHispathSampleNo As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''cmbHistoSeparate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbHistoSeparate As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''HidBilCounter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents HidBilCounter As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''btSave control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''UpdParameter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UpdParameter As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''form1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
End Class
