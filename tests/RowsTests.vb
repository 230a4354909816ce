Imports System.Text.RegularExpressions

''' <summary>The pain and procedure rows of the page, and its New button, in the host.</summary>
<Collection("Host")>
Public Class RowsTests
    Private ReadOnly _host As Host

    Public Sub New(host As Host)
        _host = host
    End Sub

    ''' <summary>
    ''' Location, frequency and duration are posted both in their text boxes and in their hidden
    ''' footer copies. Intensity and character are posted only as list values, and the tests below
    ''' show that the lists' change handlers fill in those hidden copies.
    ''' </summary>
    Private Shared Sub AddPain(browser As Browser, location As String, intensity As String, character As String, Optional frequency As String = "Daily", Optional duration As String = "2 days")
        browser.AddRow("RptrPainAssess", New Dictionary(Of String, String) From {{"txt_Location", location}, {"hdnFooterLocation", location}, {"ddlIntensity", intensity},
            {"txt_Frequency", frequency}, {"hidFooterFrequency", frequency}, {"txt_Duration", duration}, {"hidFooterDuration", duration}, {"ddlCharacter", character}})
    End Sub

    ''' <summary>Clicks a row's image button (DietListingimgEdit or DietListingimgDelete) of the row shown with that hidden value.</summary>
    Private Shared Sub ClickRow(browser As Browser, repeater As String, hidden As String, value As String, button As String)
        ' Captures the naming prefix of the row whose hidden field holds the value, for example
        ' "RptrPainAssess$ctl01$". This relies on the name attribute coming before the value
        ' attribute inside the tag.
        Dim item = Regex.Match(browser.Html, "name=""(" & repeater & "\$ctl\d+\$)" & hidden & """[^>]*value=""" & value & """").Groups(1).Value
        ' An image button posts its click as "name.x" and "name.y" coordinates, so the event
        ' target is left empty and the button is identified by those keys alone.
        browser.PostBack("", New Dictionary(Of String, String) From {{item & button & ".x", "4"}, {item & button & ".y", "4"}})
    End Sub

    ''' <summary>The values of a hidden field over the rows the page shows.</summary>
    Private Shared Function Shown(browser As Browser, hidden As String) As String()
        ' Matches the hidden field in every repeater row regardless of its ctl index and returns
        ' the values in page order, so an assertion on the array also checks the display order of
        ' the rows.
        Return Regex.Matches(browser.Html, "name=""\w+\$ctl\d+\$" & hidden & """[^>]*value=""([^""]*)""").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToArray
    End Function

    ''' <summary>The care-desk tab script that the page sends after a postback opened from the care desk.</summary>
    Private Const TabClick As String = "\$\('#tab\d+'\)\.click\(\)"

    Private Shared Function FooterField(browser As Browser, repeater As String, name As String) As String
        ' The footer's ctl index depends on how many rows are shown, so the field is found by
        ' pattern instead; First throws if no such field exists.
        Return browser.Fields().First(Function(f) Regex.IsMatch(f.Key, "^" & repeater & "\$ctl\d+\$" & name & "$")).Value
    End Function

    <Fact>
    Public Sub PainRowsAreAddedEditedInPlaceAndDeleted()
        Dim browser As New Browser(_host)
        browser.Open("Pt_No=" & Host.NewVisit() & "&VisitNo=V1&DoCode=D1")
        ' Intensity 4 with character 1, then intensity 6 with character 3; the descriptions below
        ' are built as "value-label", for example "4-Moderate Pain".
        AddPain(browser, "Knee", "4", "1")
        AddPain(browser, "Back", "6", "3")
        Assert.Equal({"Knee", "Back"}, Shown(browser, "hdnPainLocation"))
        Assert.Equal({"4-Moderate Pain", "6-Severe Pain"}, Shown(browser, "hdnpainintensityDesc"))
        ' Stripping the tags shows that the description appears as visible text and not only in
        ' the hidden field.
        Assert.Contains("6-Severe Pain", Regex.Replace(browser.Html, "<[^>]*>", ""))

        ' Edit loads the row into the footer and sets hidFootItemSlno to 1, the row's serial, so
        ' the next AddRow replaces that row instead of appending a new one.
        ClickRow(browser, "RptrPainAssess", "hdnPainLocation", "Knee", "DietListingimgEdit")
        Assert.Equal("Knee", FooterField(browser, "RptrPainAssess", "txt_Location"))
        Assert.Equal("1", FooterField(browser, "RptrPainAssess", "hidFootItemSlno"))
        browser.AddRow("RptrPainAssess", New Dictionary(Of String, String) From {{"txt_Location", "Left knee"}, {"hdnFooterLocation", "Left knee"}})
        ' The edited row keeps its first position.
        Assert.Equal({"Left knee", "Back"}, Shown(browser, "hdnPainLocation"))

        ' Deleting Back leaves only the edited row.
        ClickRow(browser, "RptrPainAssess", "hdnPainLocation", "Back", "DietListingimgDelete")
        Assert.Equal({"Left knee"}, Shown(browser, "hdnPainLocation"))
        ' The deleted row's details can be entered again.
        AddPain(browser, "Back", "6", "3")
        ' After a delete, the duplicate check no longer counts the removed row, so the same
        ' details are accepted again.
        Assert.Equal({"Left knee", "Back"}, Shown(browser, "hdnPainLocation"))
    End Sub

    <Fact>
    Public Sub PainAddRowRefusesIncompleteOrRepeatedRows()
        Dim browser As New Browser(_host)
        ' Opening the page the way the care desk does makes the refusal postbacks also send the
        ' tab script, which is checked further down.
        browser.Open(Host.CareDeskEntryQuery(Host.NewVisit()))
        ' A location made only of whitespace counts as missing.
        browser.AddRow("RptrPainAssess", New Dictionary(Of String, String) From {{"txt_Location", " "}, {"hdnFooterLocation", " "}, {"ddlIntensity", "6"}})
        Assert.Contains("ShowError('Warning','Location not added')", browser.Html)
        ' The intensity list's change handler copied value and text into the footer's hidden fields.
        Assert.Equal({"6", "6-Severe Pain"}, {"hidFooterIntensity", "hidfooterIntensitydesc"}.Select(Function(f) FooterField(browser, "RptrPainAssess", f)))
        ' The warnings come in a fixed order: location, intensity, frequency, duration, character.
        ' Each call fills every field before the one left out, and character "0" counts as not
        ' selected.
        AddPain(browser, "Knee", "", "0")
        Assert.Contains("ShowError('Warning','Intensity cannot be blank')", browser.Html)
        AddPain(browser, "Knee", "4", "0", frequency:=" ")
        Assert.Contains("ShowError('Warning','Frequency cannot be blank ')", browser.Html)
        AddPain(browser, "Knee", "4", "0", duration:="")
        Assert.Contains("ShowError('Warning','Duration cannot be blank ')", browser.Html)
        AddPain(browser, "Knee", "4", "0")
        Assert.Contains("ShowError('Warning','Select character of pain ')", browser.Html)
        ' None of the refused rows was added.
        Assert.Empty(Shown(browser, "hdnPainLocation"))

        ' The second row differs only in character (2, then 1), yet it is refused as a repeat, so
        ' character is not part of the duplicate check.
        AddPain(browser, "Knee", "4", "2")
        AddPain(browser, "Knee", "4", "1")
        Assert.Contains("ShowError('Warning','Pain details already added')", browser.Html)
        Assert.Matches(TabClick, browser.Html)
        Assert.Equal({"Knee"}, Shown(browser, "hdnPainLocation"))
        ' The character list's change handler did the same.
        Assert.Equal({"1", "Sharp"}, {"hidfooterCharater", "hidfooterCharDesc"}.Select(Function(f) FooterField(browser, "RptrPainAssess", f)))
    End Sub

    <Fact>
    Public Sub ProcedureRowsAreAddedAndDeleted()
        Dim browser As New Browser(_host)
        browser.Open("Pt_No=" & Host.NewVisit() & "&VisitNo=V1&DoCode=D1")
        ' PR1 and PR3 become the rows, and the hidden descriptions are taken from the procedure
        ' list's text.
        browser.AddRow("rptrProcedures", New Dictionary(Of String, String) From {{"ddlProcedures", "PR1"}})
        browser.AddRow("rptrProcedures", New Dictionary(Of String, String) From {{"ddlProcedures", "PR3"}})
        Assert.Equal({"PR1", "PR3"}, Shown(browser, "hdnProccode"))
        Assert.Equal({"Dressing", "Nebulisation"}, Shown(browser, "hdnProcDesc"))

        ' Only the PR1 row is removed, and PR3 stays in place.
        ClickRow(browser, "rptrProcedures", "hdnProccode", "PR1", "DietListingimgDelete")
        Assert.Equal({"PR3"}, Shown(browser, "hdnProccode"))
    End Sub

    <Fact>
    Public Sub ProcedureAddRowRefusesNoneOrRepeated()
        Dim browser As New Browser(_host)
        browser.Open(Host.CareDeskEntryQuery(Host.NewVisit()))
        ' An empty dictionary posts no procedure choice.
        browser.AddRow("rptrProcedures", New Dictionary(Of String, String))
        Assert.Contains("ShowError('Warning','Add procedure')", browser.Html)

        ' The same code is added twice, so the second attempt trips the duplicate check and shows
        ' the care-desk tab script.
        browser.AddRow("rptrProcedures", New Dictionary(Of String, String) From {{"ddlProcedures", "PR2"}})
        browser.AddRow("rptrProcedures", New Dictionary(Of String, String) From {{"ddlProcedures", "PR2"}})
        Assert.Contains("ShowError('Warning','Procedure already added')", browser.Html)
        Assert.Matches(TabClick, browser.Html)
        Assert.Equal({"PR2"}, Shown(browser, "hdnProccode"))
        ' The list's change handler copied value and text into the footer's hidden fields.
        Assert.Equal("PR2", FooterField(browser, "rptrProcedures", "hidFooterProcedure"))
        Assert.Equal("Injection IM", FooterField(browser, "rptrProcedures", "hidFooterProcedureDesc"))
    End Sub

    <Fact>
    Public Sub SavedRowsComeBackOnReopenWithoutDeletedOnes()
        ' The query is kept so that the reopen below loads the same visit.
        Dim query = "Pt_No=" & Host.NewVisit() & "&VisitNo=V1&DoCode=D1"
        Dim browser As New Browser(_host)
        browser.Open(query)
        AddPain(browser, "Knee", "4", "1")
        AddPain(browser, "Back", "6", "3")
        ' Rows deleted before the save, Knee and PR2, must not be stored.
        ClickRow(browser, "RptrPainAssess", "hdnPainLocation", "Knee", "DietListingimgDelete")
        browser.AddRow("rptrProcedures", New Dictionary(Of String, String) From {{"ddlProcedures", "PR1"}})
        browser.AddRow("rptrProcedures", New Dictionary(Of String, String) From {{"ddlProcedures", "PR2"}})
        ClickRow(browser, "rptrProcedures", "hdnProccode", "PR2", "DietListingimgDelete")
        ' The save needs a nurse note, otherwise it only warns (see SaveTests).
        browser.PostBack("btnSave", New Dictionary(Of String, String) From {{"rbtnlPresenceofPain", "0"}, {"txtNurseNote", "Rows"}})
        Assert.Contains("ShowError('Info','Data Saved')", browser.Html)

        ' A second Browser opens the same query, so what it shows is what the save stored, not the
        ' first browser's form.
        Dim reopened As New Browser(_host)
        reopened.Open(query)
        Assert.Equal({"Back"}, Shown(reopened, "hdnPainLocation"))
        Assert.Equal({"6-Severe Pain"}, Shown(reopened, "hdnpainintensityDesc"))
        ' Character 3 comes back with its description, "Burning".
        Assert.Equal({"Burning"}, Shown(reopened, "hidPainCharDesc"))
        Assert.Equal({"PR1"}, Shown(reopened, "hdnProccode"))
    End Sub

    <Fact>
    Public Sub NewClearsTheTabsEnablesSaveAndTheNextSaveAddsASecondAssessment()
        Dim ptNo = Host.NewVisit()
        Dim query = "Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1"
        ' Hospital H2 blocks editing another nurse's assessment, so Save starts disabled for NURSE1.
        Dim other As New Browser(_host, "NURSE2", "H2")
        ' NURSE2 saves first, so the visit already has an assessment written by another user
        ' before NURSE1 opens it.
        other.Open(query)
        other.PostBack("btnSave", New Dictionary(Of String, String) From {{"txtNurseNote", "First"}})
        Dim browser As New Browser(_host, "NURSE1", "H2")
        browser.Open(query)
        Assert.Matches("<input[^>]*name=""btnSave""[^>]*disabled=", browser.Html)
        ' A procedure row is added so the next step can show that New clears the rows too.
        browser.AddRow("rptrProcedures", New Dictionary(Of String, String) From {{"ddlProcedures", "PR1"}})

        ' hdnNewMode is posted as the page script would set it. New empties the text, the checkbox
        ' and the rows but keeps the master lists filled, as the two option checks that follow
        ' confirm.
        browser.PostBack("btnNew", New Dictionary(Of String, String) From {{"hdnNewMode", "1"}, {"txtNurseNote", "Typed"}, {"chkfile", "on"}})
        Assert.Equal("", browser.Field("txtNurseNote"))
        Assert.Null(browser.Field("chkfile"))
        Assert.Empty(Shown(browser, "hdnProccode"))
        Assert.Contains("<option value=""1"">Accu-Check Meter</option>", browser.Html)
        Assert.Contains("<option value=""PR1"">Dressing</option>", browser.Html)
        ' Save is enabled again and page mode returns to 0, so the next save inserts a new
        ' assessment instead of editing NURSE2's.
        Assert.DoesNotMatch("<input[^>]*name=""btnSave""[^>]*disabled=", browser.Html)
        Assert.Equal("0", browser.Field("hdnPageMode"))

        browser.PostBack("btnSave", New Dictionary(Of String, String) From {{"txtNurseNote", "Second"}})
        Assert.Contains("ShowError('Info','Data Saved')", browser.Html)
        ' Two rows for the same visit, NURSE2's and the new one.
        Assert.Equal(2L, CLng(SqliteHelper.GetValue("SELECT COUNT(*) FROM NurseAssessment WHERE PT_NO = ? AND VSC_SLNO = 'V1'", ptNo)))
    End Sub
End Class
