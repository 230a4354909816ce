' Partial code-behind for the nurse notes page. It keeps an editable list of procedures in a
' repeater: on each add or delete command the current rows are read back from every item's hidden
' inputs into a fresh DataTable, changed, and rebound. Deletion only flags a row with ItemCancel
' "C"; the flag is then honoured by the duplicate checks and by ItemDataBound, which hides such
' rows. When the request's EntryFrom is "CA", every command path ends by calling LoadSpecificMenu,
' which shows only the tabs the session user holds menu rights for and registers a script that
' clicks one of them. The remaining helpers emit client script, read the pain score, apply care
' desk settings and build the triage radio buttons.
Option Explicit On
Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Linq
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

Partial Class CareDesk_NurseNotesGeneral
    Inherits System.Web.UI.Page

#Region "Repeater events"

    ''' <summary>
    ''' Handles the footer "AddRow" and the per-row "DeleteRow" commands. Both branches rebuild the
    ''' list from the rendered items' hidden fields rather than from a stored data source, so
    ''' anything not held in those hidden inputs is lost on rebind.
    ''' </summary>
    Protected Sub rptrProcedures_ItemCommand(source As Object, e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptrProcedures.ItemCommand
        Dim dt As New DataTable
        Dim dr As DataRow
        ' Rows are numbered 1..n by item position as they are read back, cancelled rows included,
        ' so slno is simply each item's 1-based position in the repeater.
        Dim count As Integer = 0
        dt.Columns.Add("slno")
        dt.Columns.Add("PD_CODE")
        dt.Columns.Add("PDC_DESC")
        dt.Columns.Add("ItemCancel")
        Dim j As Integer
        Select Case e.CommandName
            Case "AddRow"

                ' The footer is the last control in the repeater's Controls collection, and its
                ' hidden fields are found through that footer's first child.
                Dim footer As System.Web.UI.Control = rptrProcedures.Controls(rptrProcedures.Controls.Count - 1).Controls(0)
                Dim hiddenValue As String = CType(footer.FindControl("hidFooterProcedure"), HtmlControls.HtmlInputHidden).Value
                ' An empty footer procedure means nothing was picked. The handler warns and
                ' returns before any rebind, so the existing rows stay as rendered; the menu
                ' reload must be repeated here because the exit skips the call at the end of the
                ' method.
                If hiddenValue = "" Then
                    _genFun.RunScript(Me, "ShowError('Warning','Add procedure');")
                    If Request("EntryFrom") = "CA" Then
                        LoadSpecificMenu()
                    End If
                    Exit Sub
                Else
                    footer = Nothing
                End If

                With rptrProcedures 'Add existing rows
                    dt.Clear()
                    For j = 0 To rptrProcedures.Items.Count - 1
                        dr = dt.NewRow
                        count = count + 1
                        dr("slno") = count
                        dr("PD_CODE") = CType(.Items(j).FindControl("hdnProccode"), HtmlControls.HtmlInputHidden).Value
                        dr("PDC_DESC") = CType(.Items(j).FindControl("hdnProcDesc"), HtmlControls.HtmlInputHidden).Value
                        dr("ItemCancel") = CType(.Items(j).FindControl("hdnItemCancel"), HtmlControls.HtmlInputHidden).Value
                        dt.Rows.Add(dr)
                    Next
                End With
                Dim footerToIdentifyRow As System.Web.UI.Control = rptrProcedures.Controls(rptrProcedures.Controls.Count - 1).Controls(0)
                ' Three outcomes. If the footer's slno matches an active row, that row is
                ' overwritten (edit). Otherwise, if no active row has the footer's code, a new row
                ' gets the next slno. Otherwise the code is a duplicate and is rejected. Example:
                ' rows 1 (P1) and 2 (P2, cancelled); a footer with slno 2 and code P2 matches no
                ' active row and no active P2, so it becomes new row 3.
                If dt.Select("slno='" + CType(footerToIdentifyRow.FindControl("hidFootItemSlno"), HtmlControls.HtmlInputHidden).Value + "' and itemcancel<>'C'").Count <> 0 Then

                    dr = dt.Select("slno='" + CType(footerToIdentifyRow.FindControl("hidFootItemSlno"), HtmlControls.HtmlInputHidden).Value + "' and itemcancel<>'C'").FirstOrDefault
                ElseIf dt.Select("PD_CODE='" + CType(footerToIdentifyRow.FindControl("hidFooterProcedure"), HtmlControls.HtmlInputHidden).Value + "' and itemcancel<>'C'").Count = 0 Then
                    dr = dt.NewRow
                    count = count + 1
                    dr("slno") = count
                Else
                    _genFun.RunScript(Me, "ShowError('Warning','Procedure already added');")
                    If Request("EntryFrom") = "CA" Then
                        LoadSpecificMenu()
                    End If
                    Exit Sub
                End If

                With footerToIdentifyRow
                    dr("PD_CODE") = CType(.FindControl("hidFooterProcedure"), HtmlControls.HtmlInputHidden).Value
                    dr("PDC_DESC") = CType(.FindControl("hidFooterProcedureDesc"), HtmlControls.HtmlInputHidden).Value
                    dr("ItemCancel") = CType(.FindControl("hidFooterItemCancel"), HtmlControls.HtmlInputHidden).Value
                    ' A row taken from dt in the edit case already belongs to the table and now
                    ' matches its own code, so it is not added again; adding it would throw. A new
                    ' row already passed the duplicate test above and is added here.
                    If dt.Select("PD_CODE='" + CType(.FindControl("hidFooterProcedure"), HtmlControls.HtmlInputHidden).Value + "' and itemcancel<>'C'").Count = 0 Then
                        dt.Rows.Add(dr)
                    End If
                End With

                dt.AcceptChanges()

                rptrProcedures.DataSource = dt
                rptrProcedures.DataBind()

                ' DataBind recreates the footer, so it is looked up again to put focus back on the
                ' procedure dropdown for the next entry.
                rptrProcedures.Controls(rptrProcedures.Controls.Count - 1).Controls(0).FindControl("ddlProcedures").Focus()


            Case "DeleteRow"
                With rptrProcedures 'Add existing rows

                    dt.Clear()
                    For j = 0 To rptrProcedures.Items.Count - 1
                        dr = dt.NewRow
                        count = count + 1
                        dr("slno") = count
                        dr("PD_CODE") = CType(.Items(j).FindControl("hdnProccode"), HtmlControls.HtmlInputHidden).Value
                        dr("PDC_DESC") = CType(.Items(j).FindControl("hdnProcDesc"), HtmlControls.HtmlInputHidden).Value
                        dr("ItemCancel") = CType(.Items(j).FindControl("hdnItemCancel"), HtmlControls.HtmlInputHidden).Value
                        dt.Rows.Add(dr)
                    Next
                End With

                ' The command argument is matched against the position-based slno assigned just
                ' above, so it must carry the clicked item's 1-based position. The row is only
                ' flagged "C" and not removed, so it stays in the hidden fields and keeps its
                ' position.
                dr = dt.Select("slno='" + e.CommandArgument.ToString + "'").FirstOrDefault
                dr("ItemCancel") = "C"
                dt.AcceptChanges()
                rptrProcedures.DataSource = dt
                rptrProcedures.DataBind()
                AccordionState.Value = 0
        End Select
        ' Both command branches finish here with the menu reload for "CA" entry; the early-exit
        ' paths above make the same call themselves.
        If Request("EntryFrom") = "CA" Then
            LoadSpecificMenu()
        End If
    End Sub

    ''' <summary>
    ''' On the footer, fills the procedure dropdown; on data rows, hides items whose hidden cancel
    ''' flag is "C".
    ''' </summary>
    Protected Sub rptrProcedures_ItemDataBound(sender As Object, e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptrProcedures.ItemDataBound
        If e.Item.ItemType = ListItemType.Footer Then
            Dim dlFotProcedures As DropDownList = CType(e.Item.FindControl("ddlProcedures"), DropDownList)
            Dim dt As DataTable
            If dlFotProcedures IsNot Nothing Then
                dt = _objInvestigationBLL.LoadNursProcedures("", "")
                ' A blank row inserted at index 0 becomes the first option, with empty text and
                ' value, so no procedure is preselected.
                Dim blankrow As DataRow = dt.NewRow
                blankrow("PD_CODE") = ""
                blankrow("PDC_DESC") = ""
                blankrow("PDC_ALIAS") = ""
                dt.Rows.InsertAt(blankrow, 0)
                dlFotProcedures.DataSource = dt
                dlFotProcedures.DataTextField = dt.Columns("PDC_DESC").ToString
                dlFotProcedures.DataValueField = dt.Columns("PD_CODE").ToString
                dlFotProcedures.DataBind()
            End If
        End If
        If (e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem) Then
            If CType(e.Item.FindControl("hdnItemCancel"), HtmlControls.HtmlInputHidden).Value = "C" Then
                e.Item.Visible = False
            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Fetches the session user's menu rows for "CA"/"S" and decides which of the eight tabs to
    ''' show and which to click. It returns True even when there are no rows, and False only after
    ''' logging an exception.
    ''' </summary>
    Private Function LoadSpecificMenu() As Boolean

        Dim _MenuBll As New MenuBLL
        Dim _dtMenus As DataTable
        Dim FrstTbIndx As Integer

        Try
            _dtMenus = _MenuBll.GetUserMenuData(CStr(Session("HoCode")), CStr(Session("UserCode")), CStr(Session("UserName")), "CA", "S", "")
            If _dtMenus.Rows.Count > 0 Then
                ' 100 marks "no tab chosen yet" because it is above every tab number. If
                ' hidTabMenuID names a menu the user holds, that tab's number is taken; if it is
                ' "0", the lowest permitted number is kept. Example: rows CAPSL and CANUL with "0"
                ' give 2; with "CANUL" they give 4. Any other hidTabMenuID value leaves 100.
                FrstTbIndx = 100
                For Each drMenu As DataRow In _dtMenus.Select()
                    If drMenu("CMENU_UNIQUEID") = "CANUN" Then
                        If hidTabMenuID.Value = "CANUN" Then
                            FrstTbIndx = 1
                        ElseIf hidTabMenuID.Value = "0" Then
                            If FrstTbIndx > 1 Then FrstTbIndx = 1
                        End If

                    ElseIf drMenu("CMENU_UNIQUEID") = "CAPSL" Then
                        If hidTabMenuID.Value = "CAPSL" Then
                            FrstTbIndx = 2
                        ElseIf hidTabMenuID.Value = "0" Then
                            If FrstTbIndx > 2 Then FrstTbIndx = 2
                        End If
                    ElseIf drMenu("CMENU_UNIQUEID") = "CAPAA" Then
                        If hidTabMenuID.Value = "CAPAA" Then
                            FrstTbIndx = 3
                        ElseIf hidTabMenuID.Value = "0" Then
                            If FrstTbIndx > 3 Then FrstTbIndx = 3
                        End If
                    ElseIf drMenu("CMENU_UNIQUEID") = "CANUL" Then
                        If hidTabMenuID.Value = "CANUL" Then
                            FrstTbIndx = 4
                        ElseIf hidTabMenuID.Value = "0" Then
                            If FrstTbIndx > 4 Then FrstTbIndx = 4
                        End If
                    ElseIf drMenu("CMENU_UNIQUEID") = "CAPEA" Then
                        If hidTabMenuID.Value = "CAPEA" Then
                            FrstTbIndx = 5
                        ElseIf hidTabMenuID.Value = "0" Then
                            If FrstTbIndx > 5 Then FrstTbIndx = 5
                        End If
                    ElseIf drMenu("CMENU_UNIQUEID") = "CAMEP" Then
                        If hidTabMenuID.Value = "CAMEP" Then
                            FrstTbIndx = 6
                        ElseIf hidTabMenuID.Value = "0" Then
                            If FrstTbIndx > 6 Then FrstTbIndx = 6
                        End If
                    ElseIf drMenu("CMENU_UNIQUEID") = "CAEMY" Then
                        If hidTabMenuID.Value = "CAEMY" Then
                            FrstTbIndx = 7
                        ElseIf hidTabMenuID.Value = "0" Then
                            If FrstTbIndx > 7 Then FrstTbIndx = 7
                        End If
                    ElseIf drMenu("CMENU_UNIQUEID") = "CATGE" Then
                        If hidTabMenuID.Value = "CATGE" Then
                            FrstTbIndx = 8
                        ElseIf hidTabMenuID.Value = "0" Then
                            If FrstTbIndx > 8 Then FrstTbIndx = 8
                        End If
                    End If
                Next

                '*****For Disabling All int tabs
                tab_1_contents.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CANUN'", "").Count = 0, False, True)
                tab_2_contents.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CAPSL'", "").Count = 0, False, True)
                tab_3_contents.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CAPAA'", "").Count = 0, False, True)
                tab_4_contents.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CANUL'", "").Count = 0, False, True)
                tab_5_contents.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CAPEA'", "").Count = 0, False, True)
                tab_6_contents.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CAMEP'", "").Count = 0, False, True)
                tab_7_contents.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CAEMY'", "").Count = 0, False, True)
                tab_8_contents.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CATGE'", "").Count = 0, False, True)


                ' Same presence checks as the content panels above, applied to the tab headers, so
                ' each header and its panel are shown or hidden together.
                NUN.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CANUN'", "").Count = 0, False, True)
                PSL.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CAPSL'", "").Count = 0, False, True)
                PAT.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CAPAA'", "").Count = 0, False, True)
                NNL.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CANUL'", "").Count = 0, False, True)
                PET.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CAPEA'", "").Count = 0, False, True)
                MEP.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CAMEP'", "").Count = 0, False, True)
                EMY.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CAEMY'", "").Count = 0, False, True)
                TGE.Visible = IIf(_dtMenus.Select("CMENU_UNIQUEID='CATGE'", "").Count = 0, False, True)

                ' Uses the tab number chosen in the loop, wrapped in a document-ready handler so
                ' the click runs only after the tabs exist on the page.
                _genFun.RunScript(Me, "$('#tab" & FrstTbIndx & "').click()", True)
            Else
                ' With no menu rows at all, the whole tab container is hidden and the rights
                ' message is shown instead.
                RunScript("$('#tabs_container').hide();", True)
                RunScript("$('#DivRights').show();", True)
            End If
            Return True
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        Finally

        End Try
    End Function
#Region "Other Functions"

    ''' <summary>
    ''' Optionally wraps the script in a jQuery document-ready handler. The key combines the current
    ''' second with Rnd so that several blocks registered in one request get differing keys, since a
    ''' block whose type and key are already registered is ignored.
    ''' </summary>
    Public Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType, Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    ''' <summary>
    ''' Checks the boxes from 0 up and returns the first checked one as text, so if several are
    ''' checked the lowest wins. It returns "" when none is checked.
    ''' </summary>
    Public Function getPainScore() As String
        Dim pscore As String = ""
        If chkpain0.Checked = True Then
            pscore = "0"
        ElseIf chkpain1.Checked = True Then
            pscore = "1"
        ElseIf chkpain2.Checked = True Then
            pscore = "2"
        ElseIf chkpain3.Checked = True Then
            pscore = "3"
        ElseIf chkpain4.Checked = True Then
            pscore = "4"
        ElseIf chkpain5.Checked = True Then
            pscore = "5"
        ElseIf chkpain6.Checked = True Then
            pscore = "6"
        ElseIf chkpain7.Checked = True Then
            pscore = "7"
        ElseIf chkpain8.Checked = True Then
            pscore = "8"
        ElseIf chkpain9.Checked = True Then
            pscore = "9"
        ElseIf chkpain10.Checked = True Then
            pscore = "10"
        Else
            pscore = ""
        End If
        getPainScore = pscore
    End Function

    ''' <summary>
    ''' Applies care desk settings for the session's hocode. Exceptions are logged and swallowed,
    ''' leaving the labels and hidden field as they were.
    ''' </summary>
    Public Sub PageParameterSettings()

        Try

            Dim _objCareDeskSettings As CareDeskSettingsDto
            Dim _careDeskSettingsBLL As New CareDeskSettingsBLL
            _objCareDeskSettings = _careDeskSettingsBLL.GetCareDeskSettings(CStr(Session("hocode")))
            ' Only MedHistHead decides the branch. When it is set, the past-history heading comes
            ' from PastMedHistHead even if that one is empty; the fixed defaults apply only when
            ' MedHistHead is blank.
            If Not String.IsNullOrEmpty(_objCareDeskSettings.MedHistHead.Trim) Then
                hTypeMedDetlLbl.InnerHtml = _objCareDeskSettings.MedHistHead.Trim
                txtMedDetails.Attributes.Add("placeholder", _objCareDeskSettings.MedHistHead.Trim)
                hPastMedDetLbl.InnerHtml = _objCareDeskSettings.PastMedHistHead.Trim
                txtPastMedDetails.Attributes.Add("placeholder", _objCareDeskSettings.PastMedHistHead.Trim)
            Else
                hTypeMedDetlLbl.InnerHtml = "Medicine History"
                txtMedDetails.Attributes.Add("placeholder", "Medicine History")
                hPastMedDetLbl.InnerHtml = "Past Medicine History"
                txtPastMedDetails.Attributes.Add("placeholder", "Past Medicine History")
            End If

            ' The Boolean is stored as its string form, "True" or "False", in the hidden field.
            If _objCareDeskSettings.BlockAssessmentEdit = True Then
                hdnBlockEdit.Value = True
            Else
                hdnBlockEdit.Value = False
            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Renders the triage master rows as radio buttons sharing the name OPtTriage, so only one can
    ''' be chosen. Each TriageDefault code I, O, W, D or E maps to a fixed element id, and rows with
    ''' any other code produce nothing.
    ''' </summary>
    Private Sub LoadTriage()
        Dim CasettingBll = New CASettingsBLL
        Dim dtTriageMaster As DataTable
        Dim Constr_TriageMaster As New Text.StringBuilder
        dtTriageMaster = CasettingBll.LoadTriageMaster("")
        If dtTriageMaster.Rows.Count > 0 Then
            Me.divtriage.Visible = False
            divtriagemaster.Visible = True
            For Each row As DataRow In dtTriageMaster.Rows

                If row("TriageDefault") = "I" Then
                    Constr_TriageMaster.AppendLine("<input type='radio' id='OPtImedte' value='" & row("TriageDefault") & "'  name='OPtTriage'/>")
                    ' Each label points at its radio through the fixed id and takes the row's
                    ' colour for both background and border.
                    Constr_TriageMaster.AppendLine("<label for='OPtImedte' class='TriageLblStyle' style='background-color:" & row("color") & ";cursor:pointer;border:1px solid;border-color:" & row("color") & "'><b>" & row("TriageName") & "</b></label>")
                ElseIf row("TriageDefault") = "O" Then
                    Constr_TriageMaster.AppendLine("<input type='radio' id='OPtObser' runat='server' value='" & row("TriageDefault") & "' name='OPtTriage' />")
                    Constr_TriageMaster.AppendLine("<label for='OPtObser' class='TriageLblStyle' style='background-color:" & row("color") & ";cursor:pointer;border:1px solid;border-color:" & row("color") & "'><b>" & row("TriageName") & "</b></label>")
                ElseIf row("TriageDefault") = "W" Then
                    Constr_TriageMaster.AppendLine("<input type='radio' id='OPtWait' value='" & row("TriageDefault") & "' name='OPtTriage'/>")
                    Constr_TriageMaster.AppendLine("<label for='OPtWait' class='TriageLblStyle' style='background-color:" & row("color") & ";cursor:pointer;border:1px solid;border-color:" & row("color") & "'><b>" & row("TriageName") & "</b></label>")
                ElseIf row("TriageDefault") = "D" Then
                    Constr_TriageMaster.AppendLine("<input type='radio' id='OPtDismis' value='" & row("TriageDefault") & "' name='OPtTriage'/>")
                    Constr_TriageMaster.AppendLine("<label for='OPtDismis' class='TriageLblStyle' style='background-color:" & row("color") & ";cursor:pointer;border:1px solid;border-color:" & row("color") & "'><b>" & row("TriageName") & "</b></label>")

                ElseIf row("TriageDefault") = "E" Then
                    Constr_TriageMaster.AppendLine("<input type='radio' id='OPtExptnt' value='" & row("TriageDefault") & "'  name='OPtTriage'/>")
                    ' The "E" option differs from the others only by forcing white label text.
                    Constr_TriageMaster.AppendLine("<label for='OPtExptnt' class='TriageLblStyle' style='background-color:" & row("color") & ";cursor:pointer;border:1px solid;color:white;border-color:" & row("color") & "'><b>" & row("TriageName") & "</b></label>")
                End If
            Next
            Constr_TriageMaster.AppendLine("<br/>")
            divtriagemaster.InnerHtml = Constr_TriageMaster.ToString
        Else
            RunScript("$('#divAttended').css('margin-top','9%');", True)
            divtriage.Visible = True
            divtriagemaster.Visible = False
        End If

    End Sub

#End Region

End Class
