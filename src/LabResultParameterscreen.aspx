<%@ Page Language="VB" AutoEventWireup="false" Inherits="LabResult_LabResultParameterscreen"
    CodeBehind="LabResultParameterscreen.aspx.vb" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>Ellíder Lab Result :: Parameter Settings </title>
    <link rel="shortcut icon" href="../Img/favicon.ico" />
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../css/NSStyle.css" rel="stylesheet" type="text/css" />
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" />
    <script src="../Scripts/jquery-1.10.2.min.js" type="text/javascript"></script>
    <script type="text/javascript">
        function ShowError(title, message) {
            alert(title + ': ' + message);
        }
        // Digits only: other printable keys are refused, editing keys and shortcuts still work.
        function numOnly(e) {
            var key = e.which == null ? e.keyCode : e.which;
            return e.ctrlKey || e.metaKey || key < 32 || (key >= 48 && key <= 57);
        }
        // Mode of call is enabled only while patient calling is "Y". It waits for the form, since
        // a script block at the top of the form runs it before the controls exist.
        function setPatientCallingCombobox() {
            $(function () {
                $('#cmbModeOFCall').prop('disabled', $('#cmbPatientCalling').val() != 'Y');
            });
        }
        $(document).on('change', '#cmbPatientCalling', setPatientCallingCombobox);
    </script>
    <style type="text/css">
        .bedshift_popup_txt1
        {
            width: 15%;
        }
        .bedshift_popup_txt2
        {
            width: 30%;
        }
    </style>
</head>
<body>
    <form id="form1" runat="server">
    <asp:ScriptManager ID="scripmanager1" runat="server">
    </asp:ScriptManager>
    <div id="SummaryDiv" style="margin-top: 40px;height:550px;width:100%;box-sizing:border-box;padding:10px;overflow-y:auto;">
        <asp:UpdatePanel runat="server" ID="UpdParameter">
            <ContentTemplate>
                <div class="clearb">
                </div>
                <div class="bedshift_popup_txt1">
                    Default Test Lab
                </div>
                <input type="hidden" id="hidBilCounterpresent" runat="server" />
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbDefaultLab" runat="server" style="width: 95%;">
                        <option>--Select--</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Is Age Required in Report
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbAgeRequired" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Last Result Days
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <input type="text" id="txtlastresultdays" runat="server" maxlength="3" onkeypress="return numOnly(event);"
                        style="width: 75px;" />
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Test Result Duration
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <input type="text" id="txttestresultduration" runat="server" maxlength="2" onkeypress="return numOnly(event);"
                        style="width: 75px;" />
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Is Service No Required In Result Re-Print
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbservicenosearch" runat="server" class="YesNo">
                        <option value="N">No</option>
                        <option value="Y">Yes</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Is Verified Result Re-Print
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbPrintstatusRV" runat="server" class="YesNo">
                        <option value="N">No</option>
                        <option value="Y">Yes</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Flow for Inpatient Billing Date wise Group wise
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbInpatientbillCounter" runat="server" style="width: 100%;">
                        <option>--Select--</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Result Verification Required
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbResultVerification" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Result Verification Duration
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <input type="text" id="txtdisDuration" runat="server" maxlength="3" onkeypress="return numOnly(event);"
                        style="width: 75px;" />
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Show Graph Interpretation in Result
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbShowInterpretation" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Enable Default Filtering
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbTGFiltering" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    From Billing
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbFromBilling" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Sample No Generate
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbSampleNoGen" runat="server" style="width: 50%;">
                        <option value="Y">Automatic</option>
                        <option value="N">Manual</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Show Sample As Marked
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbShowSampleAsMarked" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Acceptance Authorization Required
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbAccAuthRequired" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Blank Sample
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbblcksmple" runat="server" class="YesNo">
                        <option value="N">No</option>
                        <option value="Y">Yes</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Sample Collection Required
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbSampleCollectionRequi" runat="server" style="width: 100%">
                        <option value="A">Collection &amp; Acceptance Required</option>
                        <option value="Y">Collection Only Required</option>
                        <option value="N">Collection not Required</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Sample No. Generate Type
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbSamNoGenType" runat="server" style="width: 100%;">
                        <option value="Y">Year Based</option>
                        <option value="N">Date Wise Group Wise</option>
                        <option value="S">Continuous Series</option>
                        <option value="T">Sample Type Based</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Interface FromDate &amp; Time from(next result after)
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <input type="text" id="txtInterfaceFrmDate" runat="server" maxlength="2" onkeypress="return numOnly(event);"
                        style="width: 75px;" />
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Display Result Group Wise
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbgroupWiseView" runat="server" style="width: 75%;">
                        <option value="N">Test wise</option>
                        <option value="Y">Group wise</option>
                        <option value="G">Group &amp; sub group wise</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Entry Based on Worklist Only
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbWorkListRequired" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Must Show Panic Once
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbPanicAlert" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Result Delivery Remark Suggestion
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <textarea maxlength="98" style="width: 100%;" id="txtResultDeliveryRemark" runat="server"></textarea>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Page Break in Result Preview &amp; Print
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbPageBreakPrint" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Page Number in Result Print
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbPageNumResult" runat="server" class="YesNo">
                        <option value="N">No</option>
                        <option value="Y">Yes</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                
                 <div class="bedshift_popup_txt2" id="pagenum" runat="server" style="border: none; display:none;">
                               <input type="checkbox" id="chkBWR" runat="server" />
                                        <label id="Label30" for="chkBWR" style="color:Black;font-weight:normal;">
                                            Bill Wise Reset</label>
                                        &nbsp;&nbsp;&nbsp;&nbsp; <input type="checkbox" id="chkCon" runat="server" />
                                        <label id="Label31" for="chkCon" style="color:Black;font-weight:normal;">
                                            Continous Number</label>
                            </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Send SMS on Result Ready
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbSendSMSResultReady" runat="server" class="YesNo">
                        <option value="N">No</option>
                        <option value="Y">Yes</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Pathology Report Format For Nursing
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbformatformpathology" runat="server" class="YesNo">
                        <option value="N">No</option>
                        <option value="Y">Yes</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Outside Test Result Entry Allowed
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbOutsideResultEntry" runat="server" class="YesNo">
                        <option value="N">No</option>
                        <option value="Y">Yes</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Patient Calling
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbPatientCalling" runat="server" class="YesNo">
                        <option value="N">No</option>
                        <option value="Y">Yes</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Mode Of Call
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbModeOFCall" runat="server">
                        <option value="TVD">TV Display</option>
                        <option value="TKD">Token Device</option>
                        <option value="NON" selected="selected">None</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Is Mechine Result<br />
                    For Entry Use
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbMechineResultForEntryUse" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Checked Used Mechine Result
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbCheckedUsMechResult" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Flow for Result Delivery in Result Print
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbResultDeliveryInResultPrint" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Double Verification Caption
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <textarea style="width: 100%;" maxlength="73" id="txtDoubleVerificationCaption" runat="server"></textarea>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Result Print Footer
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <textarea style="width: 100%;" maxlength="195" id="txtResultPrintFooter" runat="server"></textarea>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Dr View In Panic Samples
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbPanicDrView" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Cancel Result Reason
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbCancelReason" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Intubator Concentration
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbIntubatorConcentration" runat="server" class="YesNo">
                        <option value="0">Type 0</option>
                        <option value="1">Type 1</option>
                        <option value="2">Type 2</option>
                        <option value="3">Type 3</option>
                        <option value="4">Type 4</option>
                        <option value="5">Type 5</option>
                        <option value="6">Type 6</option>
                        <option value="7">Type 7</option>
                        <option value="8">Type 8</option>
                        <option value="9">Type 9</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Mechine Result Default Technologist
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbDefaultLabTechMechine" runat="server" style="width: 49%;">
                        <option>---Select---</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="Clear">
                </div>

                <div id="ResultAutoVerifyDiv1" runat="server" class="bedshift_popup_txt1" style="display:none">
                                Automatic Result Verification
                </div>
                 <div id="ResultAutoVerifyDiv2" runat="server" class="bedshift_popup_txt2" style="display:none">
                               <select id="cmbAutoRsltVerify" runat="server" class="YesNo">
                                    <option value="Y">Yes</option>
                                    <option value="N">No</option>
                                    </select>
                            </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Organism Group Wise Anti-biotics Entry
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbOrganismGrpWiseAntiBioEntry" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Hispath Moudle Sample No Generate
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbHispathSampleNo" runat="server" style="width: 50%;">
                        <option value="Y">Automatic</option>
                        <option value="N">Manual</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="bedshift_popup_txt1">
                    Histology and Cytology Seperate
                </div>
                <div class="bedshift_popup_txt2" style="border: none;">
                    <select id="cmbHistoSeparate" runat="server" class="YesNo">
                        <option value="Y">Yes</option>
                        <option value="N">No</option>
                    </select>
                </div>
                <div class="Clear">
                </div>
                <div class="Clear">
                </div>
                <input type="hidden" id="HidBilCounter" runat="server" />
                    <asp:Button ID="btSave" runat="server" Text="Save[Alt+S]" AccessKey="S" CssClass="NewButton" Style="padding: 5px; height: 30px; width: 100px;" />
            </ContentTemplate>
        </asp:UpdatePanel>
    </div>
    </form>
</body>
</html>
