Imports System.Text.RegularExpressions

''' <summary>An earlier entry opened by its date, and the previous visit's history loaded.</summary>
<Collection("Host")>
Public Class HistoryTests
    Private ReadOnly _host As Host

    Public Sub New(host As Host)
        _host = host
    End Sub

    ''' <summary>Saves an assessment of visit V1 through the page with history fields set.</summary>
    Private Function SaveHistory(ptNo As String) As Browser
        ' Opening without EntryFrom gives the general entry for visit V1 of doctor D1.
        Dim browser As New Browser(_host)
        browser.Open("Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1")
        ' The history fields and the growth row's status set here are what the reopen and
        ' previous-visit tests expect to find again.
        browser.PostBack("btnSave", New Dictionary(Of String, String) From {
            {"txtNurseNote", "Old note"}, {"txtPastHistory", "Asthma"}, {"txtfamilyHistory", "Diabetes"},
            {"txtComplEntry", "Cough"}, {"chkSmoking", "0"}, {"chkAlcoholic", "0"}, {"txtAlcoholperday", "2"}, {"txtLivingWith", "Parents"}, {"chkNormaldiet", "0"},
            {"chkSelfCaring", "0"}, {"chkMusculo", "0"}, {"chkNone", "0"}, {"gvGrwthAndDev$ctl02$ddlStatus", "2"}})
        Assert.Contains("ShowError('Info','Data Saved')", browser.Html)
        ' The returned browser shows the saved assessment, so callers can read its hdnNaSlno.
        Return browser
    End Function

    <Fact>
    Public Sub EarlierEntryOpensByDateWithItsRows()
        Dim ptNo = Host.NewVisit()
        Dim browser As New Browser(_host)
        browser.Open("Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1")
        ' AddRow posts each repeater's footer with its Add button, so the rows exist on the page
        ' before the save.
        browser.AddRow("RptrPainAssess", New Dictionary(Of String, String) From {{"hdnFooterLocation", "Left knee"}, {"hidFooterIntensity", "4"},
            {"hidFooterFrequency", "Daily"}, {"hidFooterDuration", "2 days"}, {"hidfooterCharater", "2"}, {"hidfooterCharDesc", "Dull"}})
        browser.AddRow("rptrProcedures", New Dictionary(Of String, String) From {{"hidFooterProcedure", "PR2"}, {"hidFooterProcedureDesc", "Injection IM"}})
        browser.PostBack("btnSave", New Dictionary(Of String, String) From {{"txtNurseNote", "First note"}, {"rbtnlPresenceofPain", "0"},
            {"gvPeadiacAssess$ctl03$ddlScore", "2"}, {"gvPeadiacAssess$ctl03$txtDescription", "Walks"}})
        ' A second, new assessment of the visit without pain rows or procedures.
        browser.PostBack("btnSave", New Dictionary(Of String, String) From {{"hdnNewMode", "1"}, {"hdnPageMode", "0"},
            {"hdnNaCode", "0"}, {"hdnNaSlno", "0"}, {"txtNurseNote", "Second note"}, {"rbtnlPresenceofPain", "1"},
            {"rptrProcedures$ctl01$hdnItemCancel", "C"}, {"gvPeadiacAssess$ctl03$ddlScore", "1"}})
        Assert.Equal("Second note", browser.Field("txtNurseNote"))

        ' The picker lists the visit's assessments latest first; the user picks the earlier one.
        Dim entries = Regex.Matches(browser.Html, "data-entdate='([^']*)' data-naslno='(\d+)'")
        Assert.Equal(2, entries.Count)
        Assert.True(CInt(entries(0).Groups(2).Value) > CInt(entries(1).Groups(2).Value))
        Dim earlier = entries(1)
        ' The dashes of data-entdate become spaces before the date goes into ENTDate along with
        ' NASLNO.
        browser.Open("Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1&ENTDate=" & Uri.EscapeDataString(earlier.Groups(1).Value.Replace("-", " ")) & "&NASLNO=" & earlier.Groups(2).Value)
        Assert.Equal("First note", browser.Field("txtNurseNote"))
        Assert.Equal(earlier.Groups(2).Value, browser.Field("hdnNaSlno"))
        ' Page mode "1" means the next save edits this earlier assessment rather than adding one.
        Assert.Equal("1", browser.Field("hdnPageMode"))
        Assert.Equal("Left knee", browser.Field("RptrPainAssess$ctl01$hdnPainLocation"))
        Assert.Equal("PR2", browser.Field("rptrProcedures$ctl01$hdnProccode"))
        ' The functionality row keeps the earlier score of 2, not the 1 posted with the second
        ' assessment.
        Assert.Equal("2", browser.Field("gvPeadiacAssess$ctl03$ddlScore"))
        Assert.Equal("Walks", browser.Field("gvPeadiacAssess$ctl03$txtDescription"))
    End Sub

    <Fact>
    Public Sub EarlierEntryThatMatchesNoAssessmentIsNotFound()
        Dim ptNo = Host.NewVisit()
        Dim slno = SaveHistory(ptNo).Field("hdnNaSlno")
        Dim browser As New Browser(_host)
        ' A real serial number paired with a date that matches no assessment must not load it.
        browser.Open("Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1&ENTDate=" & Uri.EscapeDataString("01/01/2020 10:00:00 AM") & "&NASLNO=" & slno)
        Assert.Contains("No details found!..", browser.Html)
        Assert.Equal("", browser.Field("txtNurseNote"))
        Assert.Equal("", browser.Field("txtPastHistory"))
        ' With nothing loaded, the serial number falls back to "0".
        Assert.Equal("0", browser.Field("hdnNaSlno"))
    End Sub

    <Fact>
    Public Sub PreviousHistoryFillsANewVisitAndItsSaveIsNew()
        Dim ptNo = Host.NewVisit()
        Dim oldSlno = SaveHistory(ptNo).Field("hdnNaSlno")
        ' Visit V2 of the same doctor, D1, opens with the previous visit's history filled in.
        Host.Execute("INSERT INTO Visit VALUES (?, 'V2', '2026-12-10 09:00:00', 'OPT', 'D1')", ptNo)
        Dim browser As New Browser(_host)
        browser.Open("Pt_No=" & ptNo & "&VisitNo=V2&DoCode=D1")
        ' No kin row was added, and the field shows the number that NewVisit stored on the Patient
        ' row.
        Assert.Equal("9700000000", browser.Field("txt_KinMobile"))
        Assert.Equal("Asthma", browser.Field("txtPastHistory"))
        Assert.Equal("Diabetes", browser.Field("txtfamilyHistory"))
        Assert.Equal("Cough", browser.Field("txtComplEntry"))
        Assert.Equal("Parents", browser.Field("txtLivingWith"))
        Assert.Equal({"0", "0", "0", "0", "0"}, {"chkSmoking", "chkNormaldiet", "chkSelfCaring", "chkMusculo", "chkNone"}.Select(Function(f) browser.Field(f)))
        Assert.Equal("2", browser.Field("gvGrwthAndDev$ctl02$ddlStatus"))
        ' Only the history is carried over: the note is empty, and page mode "0" makes the save a
        ' new assessment.
        Assert.Equal("", browser.Field("txtNurseNote"))
        Assert.Equal("0", browser.Field("hdnPageMode"))

        browser.PostBack("btnSave", New Dictionary(Of String, String) From {{"txtNurseNote", "New visit note"}})
        Assert.Contains("ShowError('Info','Data Saved')", browser.Html)
        Dim rows = SqliteHelper.GetTable("SELECT NA_SLNO, VSC_SLNO, NURSE_NOTES FROM NurseAssessment WHERE PT_NO = ? ORDER BY NA_SLNO", ptNo)
        Assert.Equal(2, rows.Rows.Count)
        ' The V1 assessment is left untouched, and the V2 save becomes a second row.
        Assert.Equal({oldSlno, "V1", "Old note"}, rows.Rows(0).ItemArray.Select(Function(v) v.ToString))
        Assert.Equal({"V2", "New visit note"}, {rows.Rows(1)("VSC_SLNO").ToString, rows.Rows(1)("NURSE_NOTES").ToString})
    End Sub

    <Fact>
    Public Sub ReopenAndHistoryLeaveTheCigarettesAndAMilestoneNotStoredEmpty()
        Dim ptNo = Host.NewVisit()
        SaveHistory(ptNo)
        ' Clearing TEETH leaves a stored milestone empty for both the reopening of V1 and the
        ' history load into V2.
        Host.Execute("UPDATE NurseAssessment SET TEETH = NULL WHERE PT_NO = ?", ptNo)
        Host.Execute("INSERT INTO Visit VALUES (?, 'V2', '2026-12-10 09:00:00', 'OPT', 'D1')", ptNo)
        For Each visit In {"V1", "V2"}
            Dim browser As New Browser(_host)
            browser.Open("Pt_No=" & ptNo & "&VisitNo=" & visit & "&DoCode=D1")
            ' Both paths must show the alcohol count and the first growth status as saved, an
            ' empty cigarette count, and "1" for the second growth row.
            Assert.Equal({"2", "", "2", "1"}, {"txtAlcoholperday", "txtNoCigarette", "gvGrwthAndDev$ctl02$ddlStatus", "gvGrwthAndDev$ctl03$ddlStatus"}.Select(Function(f) browser.Field(f)))
        Next
    End Sub

    <Fact>
    Public Sub PreviousHistoryIsNotLoadedWhenLoadHistoryIsOff()
        Dim ptNo = Host.NewVisit()
        SaveHistory(ptNo)
        ' Here V2 belongs to D2, and with D2's settings nothing of the V1 history may appear.
        Host.Execute("INSERT INTO Visit VALUES (?, 'V2', '2026-12-10 09:00:00', 'OPT', 'D2')", ptNo)
        Dim browser As New Browser(_host)
        browser.Open("Pt_No=" & ptNo & "&VisitNo=V2&DoCode=D2")
        Assert.Equal("", browser.Field("txtPastHistory"))
        Assert.DoesNotContain("value=""Parents""", browser.Html)
        ' Nothing for chkSmoking means no smoking option is ticked.
        Assert.Null(browser.Field("chkSmoking"))
        Assert.Equal("0", browser.Field("hdnNaSlno"))
    End Sub
End Class
