' Code-behind for the nurse notes page, covering three jobs: an entry-date picker, saving a
' nursing note, and filling dropdowns inside two grids. LoadPreviousAdmissions reads a DataTable
' cached in session under "dtNurse" and writes a header and a list of li elements whose data-
' attributes carry visit keys for client script. btnSave_Click validates the note and
' attended-doctor fields, calls FillCareDeskDTO, and passes the shared DTO to the business layer.
' It then re-registers the scripts that redraw the date picker and re-enable the save button. The
' two RowDataBound handlers rebuild a small fixed lookup table for each row and bind it to that
' row's dropdown.
Imports System.Data
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web
Imports System.Linq
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports GlobalLib

Partial Class CareDesk_NurseNotesGeneral
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds the picker HTML from the session table and shows ENT_Date as the current entry. Any
    ''' exception, including a missing session table, is logged and leaves the picker div unchanged.
    ''' </summary>
    Private Sub LoadPreviousAdmissions(ENT_Date As DateTime)

        Dim dt As DataTable
        Dim sDate As String
        Dim sMenu As String = ""


        Dim sPreviousAdmission As String = ""
        Try
            ' If the session entry is absent, dt is Nothing and the Rows access below throws into
            ' the Catch.
            dt = Session("dtNurse")

            sMenu = "<ul style='padding-left: 0px; margin-top: 0px;'>"
            sMenu = "<h2 style='margin: 0px;padding: 5px;color: white;font-size: 14px;background-color:  rgb(16, 144, 216);'>"
            sMenu += "Choose  Entry date"

            sMenu += "<img id='btnCloseIPAdmission' src='../Img/whiteclose.png' style='cursor: pointer;"

            sMenu += "float: right; background-color: black;' /></h2>"

            sMenu += "<ul style='padding-left: 0px; margin-top: 0px;'>"
            ' Each row becomes one li. Attribute values are HTML-encoded except the two date
            ' strings, which come from fixed formats.
            For index = 0 To dt.Rows.Count - 1
                sPreviousAdmission = ""
                sPreviousAdmission += " data-visitdate='" & IIf(IsDBNull(dt.Rows(index)("VSD_DATE")), "", _genFun.GetDateString(CDate(dt.Rows(index)("VSD_DATE")), "dd/MM/yyyy")) & "'"

                sPreviousAdmission += " data-opnkey='" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dt.Rows(index)("OPN_KEY")), "", dt.Rows(index)("OPN_KEY")))) & "'"

                sPreviousAdmission += " data-docode='" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dt.Rows(index)("DO_CODE")), "", dt.Rows(index)("DO_CODE")))) & "'"

                sPreviousAdmission += " data-ptno='" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dt.Rows(index)("PT_NO")), "", dt.Rows(index)("PT_NO")))) & "'"

                sPreviousAdmission += " data-visitno='" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dt.Rows(index)("VSC_SLNO")), "", dt.Rows(index)("VSC_SLNO")))) & "'"

                sPreviousAdmission += " data-docode='" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dt.Rows(index)("DO_CODE")), "", dt.Rows(index)("DO_CODE")))) & "'"
                ' The entry date keeps seconds and AM/PM but uses hyphens instead of spaces, e.g.
                ' 05/03/2021-02:07:09-PM, so the attribute value holds no spaces.
                sPreviousAdmission += " data-entdate='" & IIf(IsDBNull(dt.Rows(index)("ENT_DATE")), "", _genFun.GetDateString(CDate(dt.Rows(index)("ENT_DATE")), "dd/MM/yyyy-hh:mm:ss-tt")) & "'"


                sPreviousAdmission += " data-naslno='" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dt.Rows(index)("NA_SLNO")), "", dt.Rows(index)("NA_SLNO")))) & "'"
                ' Only the first row gets the IPMenuActive class, so the table's row order decides
                ' which entry is highlighted at first.
                If index = 0 Then

                    sMenu += " <li class='IPMenuActive' " & sPreviousAdmission & ">"
                Else
                    sMenu += " <li " & sPreviousAdmission & ">"
                End If
                ' The visible label uses the abbreviated month name, e.g. 05/Mar/2021 02:07:09 PM.
                ' A null ENT_DATE gives an empty span, but the li is still emitted.
                If Not IsDBNull(dt.Rows(index)("ENT_DATE")) Then
                    sDate = _genFun.GetDateString(CDate(dt.Rows(index)("ENT_DATE")), "dd/MMM/yyyy hh:mm:ss tt")

                Else
                    sDate = ""
                End If

                sMenu += "<span class='DClass'>" & sDate & "</span> "


                sMenu += "</li>"
            Next
            sMenu += "</ul>"

            If Not IsNothing(ENT_Date) Then
                EntryDate.InnerText = _genFun.GetDateString(ENT_Date, "dd/MMM/yyyy hh:mm:ss tt")
            End If

            ' InnerHtml is assigned only after the whole string is built, so an exception inside
            ' the loop leaves the earlier markup in place.
            IPAdmissionDateSelDiv.InnerHtml = sMenu

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")

        End Try

    End Sub

    ''' <summary>
    ''' Every validation failure returns early, and each exit path re-runs DrawDatePicker and
    ''' removes the disabled attribute from btnSave so the user can retry.
    ''' </summary>
    Protected Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim sResult As String = ""

        ' Together with the next check, this covers both EntryFrom = "CA" and every other value,
        ' so an empty note is rejected before any save.
        If (Request("EntryFrom") <> "CA" Or hidTabMenuID.Value = "CANUN") AndAlso txtNurseNote.InnerText = "" Then
            _genFun.RunScript(Me, "ShowError('Warning','Please add nursing notes');", False)
            System.Web.UI.ScriptManager.RegisterStartupScript(Me, Me.Page.GetType(), "Script", "ClickMe();", True)
            txtNurseNote.Focus()

            _genFun.RunScript(Me, "DrawDatePicker();$('#btnSave').removeAttr('disabled');", False)
            Return
        End If

        If (Request("EntryFrom") = "CA" Or hidTabMenuID.Value = "CATGE") AndAlso txtNurseNote.InnerText = "" Then
            _genFun.RunScript(Me, "ShowError('Warning','Please add nursing notes');", False)
            System.Web.UI.ScriptManager.RegisterStartupScript(Me, Me.Page.GetType(), "Script", "ClickMe();", True)
            txtNurseNote.Focus()
            _genFun.RunScript(Me, "DrawDatePicker();$('#btnSave').removeAttr('disabled');", False)
            Return
        End If

        'Nurse - Entry from caredesk ---> check attend doctor is empty or not
        If Request("EntryFrom") = "CA" AndAlso ChkAttendeddate.Checked AndAlso (hidattendeddoctor.Value = "" Or txtAttendeddoctor.Value = "") Then
            _genFun.RunScript(Me, "ShowError('Warning','Please select attended doctor'); $('#txtAttendeddoctor').focus(); ", False)
            _genFun.RunScript(Me, "DrawDatePicker();$('#btnSave').removeAttr('disabled');", False)
            Return
        End If

        ' Populates _objCareDeskdto from the form. It must run before SaveCareDeskNurseNotes,
        ' which reads that shared object.
        FillCareDeskDTO()

        ' A save is attempted only when the Pt_No request value is non-empty. Otherwise the error
        ' message is shown and nothing is written.
        If (Len(Request("Pt_No")) > 0) Then
            Dim bResult As Boolean = _objCaredeskBLL.SaveCareDeskNurseNotes(_objCareDeskdto)

            If bResult Then
                _genFun.RunScript(Me, "ShowError('Info','Data Saved');", False)

                ' New mode is reset both in the server-side hidden field and by client script,
                ' then patient details are reloaded.
                hdnNewMode.Value = 0
                RunScript("$('#hdnNewMode').val('0');", True)
                LoadPatientDetails()

            End If
            ' Runs whether or not the save succeeded, as long as Pt_No was present.
            If Request("EntryFrom") = "CA" Then
                LoadSpecificMenu()
            End If

        Else
            _genFun.RunScript(Me, "ShowError('Error','Unable to save nurse notes');", False)
        End If

        _genFun.RunScript(Me, "DrawDatePicker();$('#btnSave').removeAttr('disabled');", False)
        ' Sets the disabled state of the triage input, and for CA entries the attended date and
        ' doctor inputs, from their checkboxes on every pass that reaches this point.
        If (ChkCATriage.Checked()) Then
            txtCATriage.Disabled = False
        Else
            txtCATriage.Disabled = True
        End If
        If Request("EntryFrom") = "CA" Then
            If (ChkAttendeddate.Checked()) Then
                txtAttendeddate.Disabled = False
                txtAttendeddoctor.Disabled = False
            Else
                txtAttendeddate.Disabled = True
                txtAttendeddoctor.Disabled = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' The message is inserted into the script string as given. An empty message clears and hides
    ''' the div. Otherwise the div is shown and, when bAutoHide is True, fades out after 3000 ms.
    ''' </summary>
    Private Sub ShowMessage(ByVal sMessage As String, Optional ByVal bAutoHide As Boolean = True)
        Dim sJavascript As String
        If sMessage = "" Then
            sJavascript = "$('#divShowMessage').html('').hide();"
        Else
            sJavascript = "$('#divShowMessage').html('" & sMessage & "');$('#divShowMessage').show();"
            If bAutoHide = True Then
                sJavascript += "$('#divShowMessage').delay(3000).fadeOut('slow');"
            End If
        End If
        _genFun.RunScript(Me, sJavascript, False)
    End Sub
    ''' <summary>
    ''' The lookup table is rebuilt on every row event, including header and footer rows, but it is
    ''' bound only in data rows that contain a ddlStatus control.
    ''' </summary>
    Protected Sub gvGrwthAndDev_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvGrwthAndDev.RowDataBound
        Dim ActivitiesData As DataRow
        Dim ActivitySet As DataTable = New DataTable

        ActivitySet.Columns.Add(New DataColumn("StatusCode"))
        ActivitySet.Columns.Add(New DataColumn("StatusDesc"))

        ' Resulting list: code 1 with blank text first, then 2 "Met" and 3 "Not met".
        ActivitiesData = ActivitySet.NewRow
        ActivitiesData("StatusCode") = "1"
        ActivitiesData("StatusDesc") = ""
        ActivitySet.Rows.Add(ActivitiesData)

        For icount As Integer = 1 To 2
            ActivitiesData = ActivitySet.NewRow
            If icount = 1 Then
                ActivitiesData("StatusCode") = "2"
                ActivitiesData("StatusDesc") = "Met"
            ElseIf icount = 2 Then
                ActivitiesData("StatusCode") = "3"
                ActivitiesData("StatusDesc") = "Not met"
            End If

            ActivitySet.Rows.Add(ActivitiesData)
        Next


        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim ddlStatus As DropDownList = CType(e.Row.FindControl("ddlStatus"), DropDownList)
            If Not ddlStatus Is Nothing Then

                ddlStatus.DataSource = ActivitySet
                ddlStatus.DataTextField = ActivitySet.Columns("StatusDesc").ToString()
                ddlStatus.DataValueField = ActivitySet.Columns("StatusCode").ToString()
                ddlStatus.DataBind()

            End If

        End If


    End Sub
    ''' <summary>
    ''' Same pattern as the status grid. The score list starts with a blank entry whose code is
    ''' empty, followed by scores 0 to 4 with descriptions.
    ''' </summary>
    Protected Sub gvPeadiacAssess_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvPeadiacAssess.RowDataBound

        Dim ActivitiesData As DataRow
        Dim ActivitySet As DataTable = New DataTable

        ActivitySet.Columns.Add(New DataColumn("ScoreCode"))
        ActivitySet.Columns.Add(New DataColumn("ScoreDesc"))

        ' The DataColumns are created without a type, so they hold strings, and the integer codes
        ' assigned below are stored as "0" to "4".
        ActivitiesData = ActivitySet.NewRow
        ActivitiesData("ScoreCode") = ""
        ActivitiesData("ScoreDesc") = ""
        ActivitySet.Rows.Add(ActivitiesData)

        For icount As Integer = 0 To 4
            ActivitiesData = ActivitySet.NewRow
            If icount = 0 Then
                ActivitiesData("ScoreCode") = 0
                ActivitiesData("ScoreDesc") = "0- Dependent-does not participate in activity"
            ElseIf icount = 1 Then
                ActivitiesData("ScoreCode") = 1
                ActivitiesData("ScoreDesc") = "1-Requires help from other person,equipment,device"
            ElseIf icount = 2 Then
                ActivitiesData("ScoreCode") = 2
                ActivitiesData("ScoreDesc") = "2-Requires help or a person for assistant, supervision or y"
            ElseIf icount = 3 Then
                ActivitiesData("ScoreCode") = 3
                ActivitiesData("ScoreDesc") = "3-Requires use of equipment or device"
            ElseIf icount = 4 Then
                ActivitiesData("ScoreCode") = 4
                ActivitiesData("ScoreDesc") = "4-Independent"
            End If
            ActivitySet.Rows.Add(ActivitiesData)
        Next


        ' Only data rows that contain a ddlScore control are bound. Other row types ignore the
        ' table built above.
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim ddlScore As DropDownList = CType(e.Row.FindControl("ddlScore"), DropDownList)
            If Not ddlScore Is Nothing Then

                ddlScore.DataSource = ActivitySet
                ddlScore.DataTextField = ActivitySet.Columns("ScoreDesc").ToString()
                ddlScore.DataValueField = ActivitySet.Columns("ScoreCode").ToString()
                ddlScore.DataBind()

            End If

        End If

    End Sub

End Class
