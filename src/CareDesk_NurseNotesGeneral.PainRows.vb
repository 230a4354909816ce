' Manages the pain-assessment grid of a nurse notes page as a Repeater whose footer works as the
' entry row. On every command, the rows are rebuilt into a DataTable from each item's hidden
' inputs, changed, and bound again. No server-side copy of the rows is kept in this code. The
' dropdown change handlers copy each selection into hidden footer fields, and AddRow validates and
' reads those fields. ItemDataBound fills the footer dropdowns and hides cancelled rows. EditRow
' must run before AddRow for an update: it loads a row into the footer and sets hidFootItemSlno,
' so the next AddRow overwrites that row instead of appending one.
Imports System.Net.Mail
Imports Cylaza.Sysatro.CAS.Domain
Imports Cylaza.Sysatro.CAS.Entity
Imports CylazaFx40.Sysatro.CAS.Domain
Imports System.Web.UI
Imports System.Data
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Drawing
Imports resources
Imports System.Web.Script.Serialization
Imports System.Web.Services

Partial Class CareDesk_NurseNotesGeneral
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

#Region "Pain Assessment"

    ''' <summary>
    ''' Handles the AddRow, EditRow and DeleteRow commands of the pain repeater. Each command first
    ''' rebuilds the table from the rendered items. Cancelled rows stay in the table and the
    ''' repeater, marked "C", so positional numbering stays stable between postbacks.
    ''' </summary>
    Protected Sub RptrPainAssess_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles RptrPainAssess.ItemCommand
        'Check the CommandName
        Dim DTPainAssess As New DataTable
        Dim DRPainAssess As DataRow

        Dim i As Integer
        Dim slno As Integer = 0
        ' Columns are added without a type, so every value is a string. That is why the slno
        ' filters below compare against quoted text such as slno='3'.
        DTPainAssess.Columns.Add("slno")
        DTPainAssess.Columns.Add("NP_location")
        DTPainAssess.Columns.Add("NP_INTENSITY")
        DTPainAssess.Columns.Add("NP_INTENSITYDESC")
        DTPainAssess.Columns.Add("NCH_CODE")
        DTPainAssess.Columns.Add("NP_FREQ")
        DTPainAssess.Columns.Add("NP_DURATION")
        DTPainAssess.Columns.Add("NP_CHAR")
        DTPainAssess.Columns.Add("NP_CHARDESC")
        DTPainAssess.Columns.Add("NP_RADIATION")
        DTPainAssess.Columns.Add("ItemCancel")
        DTPainAssess.Columns.Add("DietOrder")
        Select Case e.CommandName
            Case "AddRow"

                ' The repeater's last control is the footer item, and the entry fields are looked
                ' up from its first child.
                Dim footer As Control = RptrPainAssess.Controls(RptrPainAssess.Controls.Count - 1).Controls(0)
                ' Location, frequency and duration are free text, so whitespace-only input is
                ' rejected as well as empty input.
                If CType(footer.FindControl("hdnFooterLocation"), HtmlInputHidden).Value = "" Or CType(footer.FindControl("hdnFooterLocation"), HtmlInputHidden).Value.Trim.Length <= 0 Then
                    _genFun.RunScript(Me, "ShowError('Warning','Location not added');", False)
                    ' In CA entry mode the menu is reloaded before each early exit as well as at
                    ' the end, so a rejected entry still leaves the page's tab menu in place.
                    If Page.Request("EntryFrom") = "CA" Then
                        Call LoadSpecificMenu()
                    End If
                    Exit Sub
                End If
                ' Intensity and character come from dropdowns, so only an exactly empty value is
                ' tested, with no trim, and for character the blank first entry's code 0.
                ' Intensity "0" (No Pain) is accepted.
                If CType(footer.FindControl("hidFooterIntensity"), HtmlInputHidden).Value = "" Then
                    _genFun.RunScript(Me, "ShowError('Warning','Intensity cannot be blank');", False)
                    If Page.Request("EntryFrom") = "CA" Then
                        Call LoadSpecificMenu()
                    End If
                    Exit Sub
                End If
                If CType(footer.FindControl("hidFooterFrequency"), HtmlInputHidden).Value = "" Or CType(footer.FindControl("hidFooterFrequency"), HtmlInputHidden).Value.Trim.Length <= 0 Then
                    _genFun.RunScript(Me, "ShowError('Warning','Frequency cannot be blank ');", False)
                    If Page.Request("EntryFrom") = "CA" Then
                        Call LoadSpecificMenu()
                    End If
                    Exit Sub
                End If
                If CType(footer.FindControl("hidFooterDuration"), HtmlInputHidden).Value = "" Or CType(footer.FindControl("hidFooterDuration"), HtmlInputHidden).Value.Trim.Length <= 0 Then
                    _genFun.RunScript(Me, "ShowError('Warning','Duration cannot be blank ');", False)
                    If Page.Request("EntryFrom") = "CA" Then
                        Call LoadSpecificMenu()
                    End If
                    Exit Sub
                End If
                ' Code "0" is the blank entry that ItemDataBound inserts at the top of the
                ' character list.
                If CType(footer.FindControl("hidfooterCharater"), HtmlInputHidden).Value = "" Or CType(footer.FindControl("hidfooterCharater"), HtmlInputHidden).Value = "0" Then
                    _genFun.RunScript(Me, "ShowError('Warning','Select character of pain ');", False)
                    If Page.Request("EntryFrom") = "CA" Then
                        Call LoadSpecificMenu()
                    End If
                    Exit Sub
                End If
                footer = Nothing
                With RptrPainAssess
                    DTPainAssess.Clear()
                    ' Rows are renumbered from 1 in repeater order, including hidden cancelled
                    ' rows. Because every rebind numbers the rows this way, an slno that EditRow
                    ' copied into the footer still points at the same row here.
                    For i = 0 To RptrPainAssess.Items.Count - 1
                        DRPainAssess = DTPainAssess.NewRow
                        slno = slno + 1
                        DRPainAssess("slno") = slno
                        DRPainAssess("NP_location") = CType(.Items(i).FindControl("hdnPainLocation"), HtmlInputHidden).Value
                        DRPainAssess("NP_INTENSITY") = CType(.Items(i).FindControl("hdnPainIntensity"), HtmlInputHidden).Value
                        DRPainAssess("NP_INTENSITYDESC") = CType(.Items(i).FindControl("hdnpainintensityDesc"), HtmlInputHidden).Value
                        DRPainAssess("NP_FREQ") = CType(.Items(i).FindControl("hdnPainFrequency"), HtmlInputHidden).Value
                        DRPainAssess("NP_DURATION") = CType(.Items(i).FindControl("hdnPainDuration"), HtmlInputHidden).Value
                        DRPainAssess("NP_CHAR") = CType(.Items(i).FindControl("hidPainCharacter"), HtmlInputHidden).Value
                        DRPainAssess("NP_RADIATION") = CType(.Items(i).FindControl("hdnRadiation"), HtmlInputHidden).Value
                        DRPainAssess("ItemCancel") = CType(.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                        DRPainAssess("NP_CHARDESC") = CType(.Items(i).FindControl("hidPainCharDesc"), HtmlInputHidden).Value
                        DTPainAssess.Rows.Add(DRPainAssess)
                    Next
                End With
                Dim _Footer As Control = RptrPainAssess.Controls(RptrPainAssess.Controls.Count - 1).Controls(0)

                ' A footer slno that matches a rebuilt row means the footer holds an edited row,
                ' and that row is overwritten in place. For example, with rows 1 to 3 and an empty
                ' footer slno, Select("slno=''") finds nothing, the duplicate check runs, and a
                ' new row gets slno 4.
                If DTPainAssess.Select("slno='" & CType(_Footer.FindControl("hidFootItemSlno"), HtmlInputHidden).Value & "'").Count <> 0 Then
                    DRPainAssess = DTPainAssess.Select("slno='" & CType(_Footer.FindControl("hidFootItemSlno"), HtmlInputHidden).Value & "'").FirstOrDefault
                ElseIf DTPainAssess.Select("NP_location='" & CType(_Footer.FindControl("hdnFooterLocation"), HtmlInputHidden).Value.Replace("'", "''") & "' AND " &
                    "NP_INTENSITY='" & CType(_Footer.FindControl("hidFooterIntensity"), HtmlInputHidden).Value & "' AND NP_DURATION='" & CType(_Footer.FindControl("hidFooterDuration"), HtmlInputHidden).Value.Replace("'", "''") & "' AND NP_FREQ='" & CType(_Footer.FindControl("hidFooterFrequency"), HtmlInputHidden).Value.Replace("'", "''") & "' AND ItemCancel<>'C'").Count = 0 Then
                    DRPainAssess = DTPainAssess.NewRow
                    slno = slno + 1
                    DRPainAssess("slno") = slno
                Else
                    _genFun.RunScript(Me, "ShowError('Warning','Pain details already added');", False)
                    If Page.Request("EntryFrom") = "CA" Then
                        Call LoadSpecificMenu()
                    End If
                    Exit Sub
                End If

                ' The footer's hidden fields, not its visible inputs, carry the values. The
                ' dropdown handlers and the client side are what keep them in sync.
                DRPainAssess("NP_location") = CType(_Footer.FindControl("hdnFooterLocation"), HtmlInputHidden).Value
                DRPainAssess("NP_INTENSITY") = CType(_Footer.FindControl("hidFooterIntensity"), HtmlInputHidden).Value
                DRPainAssess("NP_INTENSITYDESC") = CType(_Footer.FindControl("hidfooterIntensitydesc"), HtmlInputHidden).Value
                DRPainAssess("NP_FREQ") = CType(_Footer.FindControl("hidFooterFrequency"), HtmlInputHidden).Value
                DRPainAssess("NP_DURATION") = CType(_Footer.FindControl("hidFooterDuration"), HtmlInputHidden).Value
                DRPainAssess("NP_RADIATION") = CType(_Footer.FindControl("hidFooterRadiation"), HtmlInputHidden).Value
                DRPainAssess("ItemCancel") = CType(_Footer.FindControl("hidFooterItemCancel"), HtmlInputHidden).Value
                DRPainAssess("NP_CHAR") = CType(_Footer.FindControl("hidfooterCharater"), HtmlInputHidden).Value
                DRPainAssess("NP_CHARDESC") = CType(_Footer.FindControl("hidfooterCharDesc"), HtmlInputHidden).Value
                ' The duplicate filter is repeated here. A new row passed it above and is
                ' appended. An edited row is already in the table and now holds these footer
                ' values, so it normally matches itself and is not added a second time.
                If DTPainAssess.Select("NP_location='" & CType(_Footer.FindControl("hdnFooterLocation"), HtmlInputHidden).Value.Replace("'", "''") & "' AND " &
                    "NP_INTENSITY='" & CType(_Footer.FindControl("hidFooterIntensity"), HtmlInputHidden).Value & "' AND NP_DURATION='" & CType(_Footer.FindControl("hidFooterDuration"), HtmlInputHidden).Value.Replace("'", "''") & "' AND NP_FREQ='" & CType(_Footer.FindControl("hidFooterFrequency"), HtmlInputHidden).Value.Replace("'", "''") & "' AND ItemCancel<>'C'").Count = 0 Then
                    DTPainAssess.Rows.Add(DRPainAssess)
                End If
                _Footer = Nothing
                ' AcceptChanges clears the row states so the table is bound as plain data.
                DTPainAssess.AcceptChanges()
                With RptrPainAssess
                    ' Rebinding recreates the items and the footer from their templates. This
                    ' resets the footer entry fields and refills its dropdowns through
                    ' ItemDataBound.
                    .DataSource = DTPainAssess
                    .DataBind()
                End With
                ' The cursor goes back to the location box for the next entry.
                RptrPainAssess.Controls(RptrPainAssess.Controls.Count - 1).Controls(0).FindControl("txt_Location").Focus()
            ' Copies the chosen row into the footer for editing. Nothing is rebound here, so the
            ' repeater keeps its current rows.
            Case "EditRow"
                With RptrPainAssess
                    DTPainAssess.Clear()
                    For i = 0 To RptrPainAssess.Items.Count - 1
                        ' CommandArgument is compared with each item's hdnPainSlno, which is the
                        ' number assigned at the last rebuild.
                        If e.CommandArgument = CType(.Items(i).FindControl("hdnPainSlno"), HtmlInputHidden).Value Then
                            Dim _Footer As Control = RptrPainAssess.Controls(RptrPainAssess.Controls.Count - 1).Controls(0)
                            ' Storing the slno in hidFootItemSlno is what makes the next AddRow
                            ' update this row instead of adding a new one.
                            CType(_Footer.FindControl("hidFootItemSlno"), HtmlInputHidden).Value = CType(RptrPainAssess.Items(i).FindControl("hdnPainSlno"), HtmlInputHidden).Value
                            CType(_Footer.FindControl("hidFooterSerialNo"), HtmlInputHidden).Value = CType(RptrPainAssess.Items(i).FindControl("hdnPainSlno"), HtmlInputHidden).Value
                            ' Each visible footer control and its hidden mirror are set together,
                            ' because AddRow reads only the hidden ones.
                            CType(_Footer.FindControl("txt_Location"), HtmlInputText).Value = CType(RptrPainAssess.Items(i).FindControl("hdnPainLocation"), HtmlInputHidden).Value
                            CType(_Footer.FindControl("hdnFooterLocation"), HtmlInputHidden).Value = CType(RptrPainAssess.Items(i).FindControl("hdnPainLocation"), HtmlInputHidden).Value
                            ' The dropdown must contain the stored value, which holds for
                            ' intensities "0" to "10" as built in ItemDataBound.
                            CType(_Footer.FindControl("ddlIntensity"), DropDownList).SelectedValue = CType(RptrPainAssess.Items(i).FindControl("hdnPainIntensity"), HtmlInputHidden).Value
                            CType(_Footer.FindControl("hidFooterIntensity"), HtmlInputHidden).Value = CType(RptrPainAssess.Items(i).FindControl("hdnPainIntensity"), HtmlInputHidden).Value
                            CType(_Footer.FindControl("hidfooterIntensitydesc"), HtmlInputHidden).Value = CType(RptrPainAssess.Items(i).FindControl("hdnpainintensityDesc"), HtmlInputHidden).Value
                            CType(_Footer.FindControl("txt_Frequency"), HtmlInputText).Value = CType(RptrPainAssess.Items(i).FindControl("hdnPainFrequency"), HtmlInputHidden).Value
                            CType(_Footer.FindControl("hidFooterFrequency"), HtmlInputHidden).Value = CType(RptrPainAssess.Items(i).FindControl("hdnPainFrequency"), HtmlInputHidden).Value
                            CType(_Footer.FindControl("txt_Duration"), HtmlInputText).Value = CType(RptrPainAssess.Items(i).FindControl("hdnPainDuration"), HtmlInputHidden).Value
                            CType(_Footer.FindControl("hidFooterDuration"), HtmlInputHidden).Value = CType(RptrPainAssess.Items(i).FindControl("hdnPainDuration"), HtmlInputHidden).Value
                            CType(_Footer.FindControl("hidFooterRadiation"), HtmlInputHidden).Value = CType(RptrPainAssess.Items(i).FindControl("hdnRadiation"), HtmlInputHidden).Value
                            ' The character code selects the matching entry from the list loaded
                            ' through GetPainAssesscharacters.
                            CType(_Footer.FindControl("ddlCharacter"), DropDownList).SelectedValue = CType(RptrPainAssess.Items(i).FindControl("hidPainCharacter"), HtmlInputHidden).Value
                            CType(_Footer.FindControl("hidfooterCharater"), HtmlInputHidden).Value = CType(RptrPainAssess.Items(i).FindControl("hidPainCharacter"), HtmlInputHidden).Value
                            CType(_Footer.FindControl("hidfooterCharDesc"), HtmlInputHidden).Value = CType(RptrPainAssess.Items(i).FindControl("hidPainCharDesc"), HtmlInputHidden).Value
                            CType(_Footer.FindControl("hidFooterItemCancel"), HtmlInputHidden).Value = CType(RptrPainAssess.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                            CType(_Footer.FindControl("txt_Radiation"), HtmlInputText).Value = CType(RptrPainAssess.Items(i).FindControl("hdnRadiation"), HtmlInputHidden).Value
                            _Footer = Nothing
                        End If
                    Next

                End With
            ' Deletion is a soft cancel. The row stays in the table with ItemCancel "C", and
            ' ItemDataBound hides it. The renumbering above therefore matches what EditRow and
            ' AddRow will see on later postbacks.
            Case "DeleteRow"

                With RptrPainAssess
                    DTPainAssess.Clear()
                    For i = 0 To RptrPainAssess.Items.Count - 1
                        DRPainAssess = DTPainAssess.NewRow
                        slno = slno + 1
                        DRPainAssess("slno") = slno
                        DRPainAssess("NP_location") = CType(.Items(i).FindControl("hdnPainLocation"), HtmlInputHidden).Value
                        DRPainAssess("NP_FREQ") = CType(.Items(i).FindControl("hdnPainFrequency"), HtmlInputHidden).Value
                        DRPainAssess("NP_INTENSITY") = CType(.Items(i).FindControl("hdnPainIntensity"), HtmlInputHidden).Value
                        DRPainAssess("NP_INTENSITYDESC") = CType(.Items(i).FindControl("hdnpainintensityDesc"), HtmlInputHidden).Value
                        DRPainAssess("NP_CHAR") = CType(.Items(i).FindControl("hidPainCharacter"), HtmlInputHidden).Value
                        DRPainAssess("NP_CHARDESC") = CType(.Items(i).FindControl("hidPainCharDesc"), HtmlInputHidden).Value
                        DRPainAssess("NP_DURATION") = CType(.Items(i).FindControl("hdnPainDuration"), HtmlInputHidden).Value
                        DRPainAssess("NP_RADIATION") = CType(.Items(i).FindControl("hdnRadiation"), HtmlInputHidden).Value
                        DRPainAssess("ItemCancel") = CType(.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                        DTPainAssess.Rows.Add(DRPainAssess)
                    Next
                End With
                ' CommandArgument holds the row's slno as a string, matching the untyped slno
                ' column.
                DRPainAssess = DTPainAssess.Select("slno='" & e.CommandArgument.ToString() & "'").FirstOrDefault
                ' The "C" flag both hides the row and excludes it from the duplicate filter in
                ' AddRow.
                DRPainAssess("ItemCancel") = "C"
                DTPainAssess.AcceptChanges()
                With RptrPainAssess
                    .DataSource = DTPainAssess
                    .DataBind()
                End With
                AccordionState.Value = 0
            Case Else
        End Select
        ' Runs after every branch, including unknown command names, so CA mode always gets its
        ' menu back.
        If Page.Request("EntryFrom") = "CA" Then
            Call LoadSpecificMenu()
        End If
    End Sub
    ''' <summary>
    ''' Copies the chosen character's code and text into the footer's hidden fields, which AddRow
    ''' validates and stores as NP_CHAR and NP_CHARDESC.
    ''' </summary>
    Public Sub ddlCharacter_OnSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ddlchar As DropDownList = sender
        Dim hidChar As HtmlInputHidden
        Dim hidCharDesc As HtmlInputHidden
        ' The dropdown's parent is taken as the footer RepeaterItem, and the hidden fields are
        ' looked up in that item.
        Dim _RptrItem As RepeaterItem = ddlchar.Parent
        hidChar = CType(_RptrItem.FindControl("hidfooterCharater"), HtmlInputHidden)
        hidChar.Value = ddlchar.SelectedItem.Value
        hidCharDesc = CType(_RptrItem.FindControl("hidfooterCharDesc"), HtmlInputHidden)
        hidCharDesc.Value = ddlchar.SelectedItem.Text
    End Sub

    ''' <summary>
    ''' Copies the chosen intensity into the hidden fields. For example, picking "4-Moderate Pain"
    ''' stores value "4" and text "4-Moderate Pain", while the blank top entry stores "" and fails
    ''' AddRow's check.
    ''' </summary>
    Public Sub ddlIntensity_OnSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ddlint As DropDownList = sender
        Dim hidint As HtmlInputHidden
        Dim hidintDesc As HtmlInputHidden
        Dim _RptrItem As RepeaterItem = ddlint.Parent
        hidint = CType(_RptrItem.FindControl("hidFooterIntensity"), HtmlInputHidden)
        hidint.Value = ddlint.SelectedItem.Value
        hidintDesc = CType(_RptrItem.FindControl("hidfooterIntensitydesc"), HtmlInputHidden)
        hidintDesc.Value = ddlint.SelectedItem.Text
    End Sub
    ''' <summary>
    ''' Uses the same parent-item lookup to mirror a procedure dropdown into hidFooterProcedure and
    ''' hidFooterProcedureDesc.
    ''' </summary>
    Public Sub ddlProcedures_OnSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ddlproc As DropDownList = sender
        Dim hidProc As HtmlInputHidden
        Dim hidProcDesc As HtmlInputHidden
        Dim _RptrItem As RepeaterItem = ddlproc.Parent
        hidProc = CType(_RptrItem.FindControl("hidFooterProcedure"), HtmlInputHidden)
        hidProc.Value = ddlproc.SelectedItem.Value
        hidProcDesc = CType(_RptrItem.FindControl("hidFooterProcedureDesc"), HtmlInputHidden)
        hidProcDesc.Value = ddlproc.SelectedItem.Text
    End Sub

    ''' <summary>
    ''' Fills the footer dropdowns each time the repeater binds, and hides data rows that carry the
    ''' cancel flag.
    ''' </summary>
    Protected Sub RptrPainAssess_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles RptrPainAssess.ItemDataBound

        If e.Item.ItemType = ListItemType.Footer Then
            Dim ddlCharacter As DropDownList = e.Item.FindControl("ddlCharacter")
            If Not ddlCharacter Is Nothing Then

                Dim DTableItems As DataTable
                Dim DRow As DataRow
                ' Character options come from the business layer, with a blank first entry added
                ' whose code is 0.
                DTableItems = _objCaredeskBLL.GetPainAssesscharacters()
                DRow = DTableItems.NewRow
                ' Code 0 marks "nothing selected", which AddRow rejects with a warning.
                DRow("NCH_CODE") = 0
                DRow("NCH_DESC") = ""
                DTableItems.Rows.InsertAt(DRow, 0)
                ddlCharacter.DataSource = DTableItems
                ddlCharacter.DataTextField = DTableItems.Columns("NCH_DESC").ToString
                ddlCharacter.DataValueField = DTableItems.Columns("NCH_CODE").ToString
                ddlCharacter.DataBind()
            End If
            Dim ddlIntensity As DropDownList = e.Item.FindControl("ddlIntensity")
            If Not ddlIntensity Is Nothing Then

                Dim DtIntensity As New DataTable
                DtIntensity.Columns.Add("IntensityNo")
                DtIntensity.Columns.Add("IntensityDesc")
                Dim DR, DrIn As DataRow
                ' Builds the intensity scale 0 to 10, where j = i - 1. Even numbers carry a label
                ' and odd numbers show only the digit.
                For i As Integer = 1 To 11
                    Dim j As Integer = i - 1
                    DrIn = DtIntensity.NewRow
                    DrIn("IntensityNo") = j
                    If j = 0 Then
                        DrIn("IntensityDesc") = "0-No Pain"
                    ElseIf j = 1 Then
                        DrIn("IntensityDesc") = "1"
                    ElseIf j = 2 Then
                        DrIn("IntensityDesc") = "2-Mild Pain"
                    ElseIf j = 3 Then
                        DrIn("IntensityDesc") = "3"
                    ElseIf j = 4 Then
                        DrIn("IntensityDesc") = "4-Moderate Pain"
                    ElseIf j = 5 Then
                        DrIn("IntensityDesc") = "5"
                    ElseIf j = 6 Then
                        DrIn("IntensityDesc") = "6-Severe Pain"
                    ElseIf j = 7 Then
                        DrIn("IntensityDesc") = "7"
                    ElseIf j = 8 Then
                        DrIn("IntensityDesc") = "8-Very Severe Pain"
                    ElseIf j = 9 Then
                        DrIn("IntensityDesc") = "9"
                    ElseIf j = 10 Then
                        DrIn("IntensityDesc") = "10-Worst Possible Pain"
                    End If

                    ' InsertAt with a position past the end appends the row. For example, at i = 1
                    ' the table is empty and row 0 goes first, so the rows end up in order 0
                    ' through 10.
                    DtIntensity.Rows.InsertAt(DrIn, i)
                Next

                ' A blank row with value "" goes on top so that no intensity is preselected. This
                ' keeps "0-No Pain" as a real, accepted choice.
                DR = DtIntensity.NewRow
                DR("IntensityNo") = ""
                DR("IntensityDesc") = ""
                DtIntensity.Rows.InsertAt(DR, 0)
                ddlIntensity.DataSource = DtIntensity
                ddlIntensity.DataTextField = DtIntensity.Columns("IntensityDesc").ToString
                ddlIntensity.DataValueField = DtIntensity.Columns("IntensityNo").ToString
                ddlIntensity.DataBind()
            End If

        End If

        ' Only data items carry hdnItemCancel. The header and footer are skipped, so cancelled
        ' rows stay in Items but are not rendered.
        If e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem Then
            If CType(e.Item.FindControl("hdnItemCancel"), HtmlInputHidden).Value = "C" Then
                e.Item.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the form for a new entry. Outside CA mode tab8 is hidden; in CA mode TGE is shown.
    ''' </summary>
    Public Sub btnNewClick(sender As Object, e As System.EventArgs)
        If Page.Request("EntryFrom") <> "CA" Then
            _genFun.RunScript(Me, "$('#tab8').hide();", True)
        Else
            _genFun.RunScript(Me, "$('#TGE').show();", True)
        End If
        ' Clears the seven listed sections before SetMode runs, and Save is enabled again
        ' afterwards.
        clearTabCANUN()
        clearTabCAPSL()
        clearTabCAPAA()
        clearTabCANUL()
        clearTabCAPEA()
        clearTabCAMEP()
        clearTabCAEMY()
        SetMode()
        btnSave.Enabled = True
        ' In CA mode the tab matching hidTabMenuID is clicked on the client, so the user returns
        ' to the section they were on. For example, CAPAA opens tab3 and CATGE opens tab8.
        If Page.Request("EntryFrom") = "CA" Then
            If hidTabMenuID.Value = "CANUN" Then
                Call _genFun.RunScript(Me, "$('#tab1').click()", True)
            ElseIf hidTabMenuID.Value = "CAPSL" Then
                Call _genFun.RunScript(Me, "$('#tab2').click()", True)
            ElseIf hidTabMenuID.Value = "CAPAA" Then
                Call _genFun.RunScript(Me, "$('#tab3').click()", True)
            ElseIf hidTabMenuID.Value = "CANUL" Then
                Call _genFun.RunScript(Me, "$('#tab4').click()", True)
            ElseIf hidTabMenuID.Value = "CAPEA" Then
                Call _genFun.RunScript(Me, "$('#tab5').click()", True)
            ElseIf hidTabMenuID.Value = "CAMEP" Then
                Call _genFun.RunScript(Me, "$('#tab6').click()", True)
            ElseIf hidTabMenuID.Value = "CAEMY" Then
                Call _genFun.RunScript(Me, "$('#tab7').click()", True)
            ElseIf hidTabMenuID.Value = "CATGE" Then
                Call _genFun.RunScript(Me, "$('#tab8').click()", True)
            End If
        End If
    End Sub
#End Region

End Class
