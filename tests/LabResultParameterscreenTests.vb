Imports System.IO

''' <summary>
''' The parameter screen's jobs, Open and Save, through the running site (bash start.sh test).
''' </summary>
Public Class LabResultParameterscreenTests

    ' Two labs and two technicians for every test, and a hospital's row cleared of earlier runs.
    Private Shared Sub Prepare(ByVal hospital As String, ByVal lab As String)
        ' ON CONFLICT DO NOTHING lets every test and every rerun repeat these inserts without
        ' failing on rows already there.
        Site.Sql("INSERT INTO LAB VALUES ('TL1', 'Test Lab One'), ('TL2', 'Test Lab Two') ON CONFLICT DO NOTHING")
        Site.Sql("INSERT INTO LAB_TECHNICIAN VALUES ('TT1', 'Test Tech One', NULL, NULL), ('TT2', 'Test Tech Two', NULL, NULL) ON CONFLICT DO NOTHING")
        ' Deleting just the rows of this hospital and lab means each test starts with no saved
        ' parameters for its own pair.
        Site.Sql("DELETE FROM LAB_PARAMETER_SETTING WHERE MultiHospitalCode = @p0 AND Ou_Code = @p1", hospital, lab)
        Site.Sql("DELETE FROM MICROBIOLOGY_SETTING WHERE HOSPITAL_CODE = @p0 AND OU_CODE = @p1", hospital, lab)
    End Sub

    <Fact>
    Public Sub OpenShowsTheHospitalsCountersAndTheSavedSettings()
        Prepare("HOPEN", "TL1")
        ' OC9 belongs to another hospital, so the options assertion below checks that GetCounter
        ' filters by HOSPITAL_CODE.
        Site.Sql("INSERT INTO BILLING_COUNTER VALUES ('OC1', 'Open Counter One', 'HOPEN'), ('OC2', 'Open Counter Two', 'HOPEN'), ('OC9', 'Other Hospital', 'HOTHER') ON CONFLICT DO NOTHING")
        ' The 0 in LastResultDetlDays and the footer's trailing space meet the assertions below:
        ' the text box comes back empty and the footer trimmed.
        Site.Sql("INSERT INTO LAB_PARAMETER_SETTING (MultiHospitalCode, Ou_Code, DefaultLab, DefaultLabTechnician, IPBillCounter, AgeRequired, WorkListRequired, " &
                 "LastResultDetlDays, PendingProDispDuration, ResultPrintFooterNote, CallPatient, CallMode, ShowPagenumber, ShowPagenumbertype) " &
                 "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13)",
                 "HOPEN", "TL1", "TL2", "TT2", "OC2", "N", "N", 0, 15, "Footer note ", "Y", "TKD", "Y", "CON")

        ' SignIn posts HOPEN, TL1 and UOPEN as HoCode, LbCode and UserCode, the session keys the
        ' code reads, and returns the page it leads to.
        Dim html As String = New Site().SignIn("HOPEN", "TL1", "UOPEN")

        Assert.Equal({"OC1", "OC2"}, Site.SelectOf(html, "cmbInpatientbillCounter").Options)
        Assert.Equal("OC2", Site.SelectOf(html, "cmbInpatientbillCounter").Selected)
        Assert.Equal("TL2", Site.SelectOf(html, "cmbDefaultLab").Selected)
        Assert.Equal("TT2", Site.SelectOf(html, "cmbDefaultLabTechMechine").Selected)
        Assert.Equal("N", Site.SelectOf(html, "cmbAgeRequired").Selected)
        Assert.Equal("N", Site.SelectOf(html, "cmbWorkListRequired").Selected)
        Assert.Equal("TKD", Site.SelectOf(html, "cmbModeOFCall").Selected)
        Dim fields As Dictionary(Of String, String) = Site.FormFields(html)
        Assert.Equal("", fields("txtlastresultdays"))
        Assert.Equal("15", fields("txtdisDuration"))
        Assert.Equal("Footer note", fields("txtResultPrintFooter"))
        ' ShowPagenumber Y becomes a script that shows the #pagenum block.
        Assert.Contains("$('#pagenum').css('display', 'block');", html)
        Assert.Contains("<div id=""ResultAutoVerifyDiv2"" class=""bedshift_popup_txt2"">", html)
        ' FormFields keeps only checked boxes, so the stored type CON leaves chkCon checked and
        ' chkBWR not.
        Assert.True(fields.ContainsKey("chkCon"))
        Assert.False(fields.ContainsKey("chkBWR"))
    End Sub

    <Fact>
    Public Sub SaveStoresThePostedFieldsForTheSessionsHospitalAndLab()
        Prepare("HSAVE", "TL2")
        Dim person As New Site()
        ' Starting from the fields the opened screen would post keeps every other value as loaded.
        Dim fields As Dictionary(Of String, String) = Site.FormFields(person.SignIn("HSAVE", "TL2", "USAVE"))
        fields("cmbAgeRequired") = "N"
        fields("cmbDefaultLab") = "TL1"
        fields("txtlastresultdays") = "7"
        fields("txtResultPrintFooter") = " Printed here "
        fields("cmbOrganismGrpWiseAntiBioEntry") = "N"
        fields("cmbIntubatorConcentration") = "4"
        ' Checking chkBWR is expected to save ShowPagenumbertype as BNW.
        fields("chkBWR") = "on"
        ' FormFields leaves submit buttons out, and posting btSave's name and caption is what
        ' makes ASP.NET run the save button's Click handler.
        fields("btSave") = "Save[Alt+S]"

        Dim answer As String = person.Post(Site.Screen, fields)

        Assert.Contains("Data saved successfully", answer)
        Dim row As DataRow = Site.Sql("SELECT * FROM LAB_PARAMETER_SETTING WHERE MultiHospitalCode = @p0 AND Ou_Code = @p1", "HSAVE", "TL2").Rows(0)
        Assert.Equal("N", CStr(row("AgeRequired")))
        Assert.Equal("TL1", CStr(row("DefaultLab")))
        Assert.Equal(7, CInt(row("LastResultDetlDays")))
        Assert.Equal("Printed here", CStr(row("ResultPrintFooterNote")))
        Assert.Equal("N", CStr(row("OrgGrpWiseAntiEntry")))
        ' UserCode was never posted, yet it comes out as USAVE, the user signed in for this
        ' session.
        Assert.Equal("USAVE", CStr(row("UserCode")))
        Assert.Equal("BNW", CStr(row("ShowPagenumbertype")))
        Dim micro As DataRow = Site.Sql("SELECT * FROM MICROBIOLOGY_SETTING WHERE HOSPITAL_CODE = @p0 AND OU_CODE = @p1", "HSAVE", "TL2").Rows(0)
        Assert.Equal("N", CStr(micro("ORG_GRP_WISE_ANTI_ENTRY")))
        Assert.Equal("4", CStr(micro("MIN_INTUBATOR_CONCENTRATION")))
    End Sub

    <Fact>
    Public Sub OpeningOrSavingWithoutSigningInLogsAndShowsTheError()
        Dim log As String = Path.Combine(Site.Root, "App_Data", "LabResult.log")
        ' Only log text written after this point is searched, so entries from earlier runs can't
        ' satisfy the assertions; a missing file counts as length 0.
        Dim before As Long = If(File.Exists(log), New FileInfo(log).Length, 0)
        ' A new Site starts with an empty cookie container, so this person has no session with a
        ' UserCode.
        Dim stranger As New Site()

        Dim html As String = stranger.Open(Site.Screen)

        Assert.Contains("ShowError('Error','Error on page load');", html)
        Assert.Contains("Method : Page_Load", File.ReadAllText(log).Substring(CInt(before)))

        Dim fields As Dictionary(Of String, String) = Site.FormFields(html)
        fields("btSave") = "Save[Alt+S]"
        before = New FileInfo(log).Length
        Dim answer As String = stranger.Post(Site.Screen, fields)

        Assert.Contains("ShowError('Error','Error on save parameters');", answer)
        Assert.DoesNotContain("microbiology", answer)
        ' The log line joins the handler's name with the message that CheckSession throws.
        Assert.Contains("Method : btSave_Click , Exception: Session expired", File.ReadAllText(log).Substring(CInt(before)))
    End Sub

    <Fact>
    Public Sub ARowWithoutDefaultLabOrPatientCallingPreselectsNoLabAndDisablesModeOfCall()
        Prepare("HNULL", "TL1")
        ' Only the keys, a NULL DefaultLab, CallPatient N and CallMode TVD are written.
        Site.Sql("INSERT INTO LAB_PARAMETER_SETTING (MultiHospitalCode, Ou_Code, DefaultLab, CallPatient, CallMode) VALUES (@p0, @p1, NULL, 'N', 'TVD')", "HNULL", "TL1")

        Dim html As String = New Site().SignIn("HNULL", "TL1", "UNULL")

        Assert.Contains("TL1", Site.SelectOf(html, "cmbDefaultLab").Options)
        ' With DefaultLab DBNull, TL1 is listed but no option is marked.
        Assert.Null(Site.SelectOf(html, "cmbDefaultLab").Selected)
        ' CallPatient N disables cmbModeOFCall, and the stored TVD is not preselected.
        Assert.True(Site.SelectOf(html, "cmbModeOFCall").Disabled)
        Assert.NotEqual("TVD", Site.SelectOf(html, "cmbModeOFCall").Selected)
    End Sub

End Class
