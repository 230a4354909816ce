''' <summary>Opening the assessment page for a visit that has no assessment yet.</summary>
<Collection("Host")>
Public Class OpenPageTests
    Private ReadOnly _host As Host

    Public Sub New(host As Host)
        _host = host
    End Sub

    <Fact>
    Public Sub NewVisitOpensWithKinListsAndNewState()
        ' The number given to NewVisit is expected back as the kin mobile, paired with the kin
        ' name "Test Kin", so a new visit opens with kin details already filled in.
        Dim ptNo = Host.NewVisit("9755555555")
        Dim browser As New Browser(_host)
        browser.Open("Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1")
        Assert.Equal({"9755555555", "Test Kin"}, {browser.Field("txt_KinMobile"), browser.Field("txt_nextof_kin")})
        ' The meter list begins with an empty option of value 0, which is selected, and the master
        ' entries follow it, so a new visit has no meter chosen.
        Assert.Matches("<select name=""ddlBGMeter""[^>]*>\s*<option selected=""selected"" value=""0""></option>\s*<option value=""1"">Accu-Check Meter</option>\s*<option value=""2"">Ward Glucometer</option>", browser.Html)
        ' Grid rows are named from ctl02 onward, so these three names are the first three data
        ' rows, and they carry category codes 1, 2 and 3 in that order.
        Assert.Equal({"1", "2", "3"}, {browser.Field("gvPeadiacAssess$ctl02$hdnCatCode"), browser.Field("gvPeadiacAssess$ctl03$hdnCatCode"), browser.Field("gvPeadiacAssess$ctl04$hdnCatCode")})
        Assert.Contains(">Communication<", browser.Html)
        ' ctl08 is the seventh data row of the growth grid, and on a new visit its status list
        ' starts at value 1.
        Assert.Equal("1", browser.Field("gvGrwthAndDev$ctl08$ddlStatus"))
        Assert.Contains(">10-Worst Possible Pain<", browser.Html)
        Assert.Contains(">Throbbing<", browser.Html)
        Assert.Contains(">Nebulisation<", browser.Html)
        ' With no saved assessment, the visit serial equals the VisitNo query value, the
        ' assessment code, serial and page mode are all "0", and the department defaults to GEN.
        Assert.Equal({"V1", "0", "0", "0", "GEN"}, {"hdnVsSlno", "hdnNaCode", "hdnNaSlno", "hdnPageMode", "hdnDeptCode"}.Select(Function(f) browser.Field(f)))
        ' Saved assessments are listed with a data-naslno attribute, as SaveTests checks, so a new
        ' visit must list none.
        Assert.DoesNotContain("data-naslno", browser.Html)
    End Sub

    <Fact>
    Public Sub PainScaleAndMedicineHeadingsFollowTheHospitalsSettings()
        Dim ptNo = Host.NewVisit()
        ' hoCode picks the hospital whose settings the page reads; under H1 it shows the
        ' UPainScore image, the "Past Medicine History" heading and editing that is not blocked.
        Dim browser As New Browser(_host, hoCode:="H1")
        browser.Open("Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1")
        Assert.Contains("../img/UPainScore.jpg", browser.Html)
        Assert.Contains("Past Medicine History", browser.Html)
        Assert.Equal("False", browser.Field("hdnBlockEdit"))

        ' The same visit is opened again under H2, so only the hospital setting differs, and the
        ' image, the heading and hdnBlockEdit all change.
        browser = New Browser(_host, hoCode:="H2")
        browser.Open("Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1")
        Assert.DoesNotContain("UPainScore.jpg", browser.Html)
        Assert.Contains("../img/PainScore.jpg", browser.Html)
        Assert.Contains("Earlier Medicines", browser.Html)
        Assert.Equal("True", browser.Field("hdnBlockEdit"))
    End Sub

    <Fact>
    Public Sub TriageShowsTheMasterOrTheStaticBlock()
        Dim ptNo = Host.NewVisit()
        Dim browser As New Browser(_host)
        browser.Open("Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1")
        ' While TriageMaster has rows, triage is drawn as radio inputs named OPtTriage and the
        ' static divtriage block is absent.
        Assert.Contains("<input type='radio' id='OPtImedte' value='I'  name='OPtTriage'/>", browser.Html)
        Assert.DoesNotContain("id=""divtriage""", browser.Html)

        ' A snapshot of the master rows is taken before they are deleted, because the host is
        ' shared across the collection; the Finally block re-inserts each row through three
        ' placeholders, one per column.
        Dim triage = SqliteHelper.GetTable("SELECT * FROM TriageMaster")
        Host.Execute("DELETE FROM TriageMaster")
        Try
            ' With the master table empty, the page falls back to the static triage block.
            browser.Open("Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1")
            Assert.DoesNotContain("name='OPtTriage'", browser.Html)
            Assert.Contains("id=""divtriage""", browser.Html)
        Finally
            For Each row As DataRow In triage.Rows
                Host.Execute("INSERT INTO TriageMaster VALUES (?, ?, ?)", row.ItemArray)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub KinFallsBackToThePatientsNumberAndUnknownPatientIsLogged()
        Dim browser As New Browser(_host)
        ' NewVisit without a kin number leaves the kin name blank, and the kin mobile is filled
        ' from the patient's own number.
        browser.Open("Pt_No=" & Host.NewVisit() & "&VisitNo=V1&DoCode=D1")
        Assert.Equal({"9700000000", ""}, {browser.Field("txt_KinMobile"), browser.Field("txt_nextof_kin")})

        ' An unknown patient still renders the form, while the failure is written to the host log
        ' under the method name LoadPatientDetails.
        browser.Open("Pt_No=NOSUCH&VisitNo=V1&DoCode=D1")
        Assert.Contains("id=""GenNurseNotes""", browser.Html)
        Assert.Contains("Method : LoadPatientDetails , Exception: ", _host.LogText)
    End Sub
End Class
