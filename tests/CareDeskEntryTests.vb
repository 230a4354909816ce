''' <summary>The page opened from the care desk (EntryFrom=CA): tabs by menu rights, attended doctor and triage.</summary>
<Collection("Host")>
Public Class CareDeskEntryTests
    Private ReadOnly _host As Host

    Public Sub New(host As Host)
        _host = host
    End Sub

    ''' <summary>
    ''' Counts the patient's stored assessments in the host database; COUNT(*) comes back as a Long.
    ''' </summary>
    Private Shared Function SavedNotes(ptNo As String) As Long
        Return CLng(SqliteHelper.GetValue("SELECT COUNT(*) FROM NurseAssessment WHERE PT_NO = ?", ptNo))
    End Function

    <Fact>
    Public Sub CareDeskEntryShowsTheUsersTabsAndKeepsAttendedDoctorAndTriage()
        ' Passing a kin number also adds a next-of-kin row for visit V1.
        Dim ptNo = Host.NewVisit("9700000001")
        ' NURSE2's menu rights show the NUN tab and CAMEP menu but not PSL or CAEMY, and the page
        ' clicks tab1 on load.
        Dim limited As New Browser(_host, "NURSE2")
        limited.Open(Host.CareDeskEntryQuery(ptNo))
        Assert.Contains("id=""NUN""", limited.Html)
        Assert.Contains("data-menuid=""CAMEP""", limited.Html)
        Assert.DoesNotContain("id=""PSL""", limited.Html)
        Assert.DoesNotContain("data-menuid=""CAEMY""", limited.Html)
        Assert.Contains("$('#tab1').click()", limited.Html)

        ' The default user, NURSE1, also sees the attended-doctor panel, the visit box and the
        ' triage tab, which are absent for the plain entry opened further down.
        Dim nurse As New Browser(_host)
        nurse.Open(Host.CareDeskEntryQuery(ptNo))
        Assert.Contains("id=""divAttended""", nurse.Html)
        Assert.Contains("id=""chkvisit""", nurse.Html)
        Assert.Contains("id=""TGE""", nurse.Html)
        ' Posting with CATGE as the tab menu saves and brings the reply back on tab8; the ticked
        ' boxes carry the attended date and the triage time.
        nurse.PostBack("btnSave", New Dictionary(Of String, String) From {
            {"hidTabMenuID", "CATGE"}, {"txtNurseNote", "Seen at the desk"},
            {"ChkAttendeddate", "on"}, {"txtAttendeddate", "02/12/2026 10:15:00 AM"},
            {"hidattendeddoctor", "D2"}, {"txtAttendeddoctor", "Dr. Priya Nair"},
            {"ChkCATriage", "on"}, {"txtCATriage", "02/12/2026 10:05:00 AM"}, {"hdnTriage", "W"}})
        Assert.Contains("ShowError('Info','Data Saved')", nurse.Html)
        Assert.Contains("$('#tab8').click()", nurse.Html)

        ' Reopening must show the attended date, the doctor's name and code, and the triage values
        ' as saved.
        nurse.Open(Host.CareDeskEntryQuery(ptNo))
        Assert.Equal("02/12/2026 10:15:00 AM", nurse.Field("txtAttendeddate"))
        Assert.Equal("Dr. Priya Nair", nurse.Field("txtAttendeddoctor"))
        Assert.Equal("D2", nurse.Field("hidattendeddoctor"))
        ' Field is Nothing for an unticked box, so NotNull means the triage box comes back ticked.
        Assert.NotNull(nurse.Field("ChkCATriage"))
        Assert.Equal("02/12/2026 10:05:00 AM", nurse.Field("txtCATriage"))
        Assert.Equal("W", nurse.Field("hdnTriage"))

        ' Without EntryFrom=CA, the care-desk panels are left out.
        nurse.Open("Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1")
        Assert.DoesNotContain("id=""divAttended""", nurse.Html)
        Assert.DoesNotContain("id=""chkvisit""", nurse.Html)
    End Sub

    <Fact>
    Public Sub AttendedDoctorNoLongerListedLeavesTheDoctorEmptyAndTheRestLoaded()
        Dim ptNo = Host.NewVisit("9700000001")
        ' A doctor code unique to this patient keeps tests that share the host database from
        ' clashing.
        Dim doCode = "X" & ptNo
        Host.Execute("INSERT INTO Doctor VALUES (?, 'Dr. Left Since', 'GEN')", doCode)
        Dim nurse As New Browser(_host)
        nurse.Open(Host.CareDeskEntryQuery(ptNo))
        nurse.PostBack("btnSave", New Dictionary(Of String, String) From {
            {"hidTabMenuID", "CATGE"}, {"txtNurseNote", "Seen at the desk"}, {"gvGrwthAndDev$ctl02$ddlStatus", "2"},
            {"ChkAttendeddate", "on"}, {"txtAttendeddate", "02/12/2026 10:15:00 AM"}, {"hidattendeddoctor", doCode}, {"txtAttendeddoctor", "Dr. Left Since"},
            {"ChkCATriage", "on"}, {"txtCATriage", "02/12/2026 10:05:00 AM"}, {"hdnTriage", "W"}})
        Assert.Contains("ShowError('Info','Data Saved')", nurse.Html)
        ' The doctor row is removed after the save, so the attended doctor can no longer be found
        ' on reopening.
        Host.Execute("DELETE FROM Doctor WHERE DO_CODE = ?", doCode)

        nurse.Open(Host.CareDeskEntryQuery(ptNo))
        ' Only the doctor's name and code come back empty; the attended date, triage mode and
        ' growth status still load.
        Assert.Equal({"02/12/2026 10:15:00 AM", "", "", "W", "2"}, {"txtAttendeddate", "txtAttendeddoctor", "hidattendeddoctor", "hdnTriage", "gvGrwthAndDev$ctl02$ddlStatus"}.Select(Function(f) nurse.Field(f)))
    End Sub

    <Fact>
    Public Sub UserWithoutRightsGetsTheTabsHiddenAndTheRightsNotice()
        ' NURSE9 gets the tabs hidden, the rights notice shown and no tab clicked.
        Dim browser As New Browser(_host, "NURSE9")
        browser.Open(Host.CareDeskEntryQuery(Host.NewVisit("9700000001")))
        Assert.Contains("$('#tabs_container').hide();", browser.Html)
        Assert.Contains("$('#DivRights').show();", browser.Html)
        Assert.DoesNotMatch("\$\('#tab\d+'\)\.click\(\)", browser.Html)
    End Sub

    <Fact>
    Public Sub SaveNeedsTheNoteAndTheAttendedDoctor()
        Dim ptNo = Host.NewVisit("9700000001")
        Dim browser As New Browser(_host)
        browser.Open(Host.CareDeskEntryQuery(ptNo))
        browser.PostBack("btnSave", New Dictionary(Of String, String) From {{"hidTabMenuID", "CANUN"}, {"txtNurseNote", ""}})
        Assert.Contains("ShowError('Warning','Please add nursing notes')", browser.Html)
        ' Each case leaves one half of the attended doctor empty: the code without the name, then
        ' the name without the code.
        For Each doctor In {New String() {"D2", ""}, New String() {"", "Dr. Priya Nair"}}
            browser.PostBack("btnSave", New Dictionary(Of String, String) From {
                {"hidTabMenuID", "CAEMY"}, {"txtNurseNote", "Seen at the desk"}, {"ChkAttendeddate", "on"},
                {"txtAttendeddate", "02/12/2026 10:15:00 AM"}, {"hidattendeddoctor", doctor(0)}, {"txtAttendeddoctor", doctor(1)}})
            Assert.Contains("ShowError('Warning','Please select attended doctor')", browser.Html)
        Next
        ' None of the rejected posts may have stored an assessment.
        Assert.Equal(0L, SavedNotes(ptNo))
    End Sub
End Class
