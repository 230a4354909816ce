Imports System.Web.Services
Imports System.Web.Script.Services
Imports System.IO
Imports Newtonsoft
Imports Newtonsoft.Json

Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.DataAccess
Imports Cylaza.Mediware.CAS.Core
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI.HtmlControls


Partial Public Class CareDesk_NurseNotesGeneral
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Loads the patient header, kin contact, nurse-note state and department for the request's
    ''' Pt_No, DoCode, VisitDate and VisitNo. Each hidden field it sets is also pushed to the
    ''' browser with RunScript, so client script sees the same values. Exceptions inside the Try are
    ''' logged and swallowed, so the page still renders with whatever was filled before the failure.
    ''' </summary>
    Public Sub LoadPatientDetails()
        Dim spatname As String, DoCode As String
        Dim dtPatDetails As DataTable
        Dim dtNurse As DataTable
        ' Nothing gives DateTime.MinValue. EntDate keeps that value whenever no entry date is read,
        ' and it still reaches LoadPrevNextAssessments and LoadPreviousAdmissions.
        Dim EntDate As DateTime = Nothing
        Dim objSettingsBLL As SettingsBLL

        Dim objDocSet As DoctorSettingsDto
        Dim ChkRecords As Integer = 0
        objSettingsBLL = New SettingsBLL
        ' The doctor settings are read before the Try block, so an exception from this call is not
        ' caught by the logging handler below.
        objDocSet = objSettingsBLL.GetDoctorSettings(Request("DoCode"))

        Dim spatno As String
        Dim Visitdate As Date
        ' VisitDate must be in "dd/MM/yyyy" form, so "05/03/2024" is read as 5 March. When the key
        ' is absent, the current date and time are used.
        If Not IsNothing(Request("VisitDate")) Then
            _genFun.ConvertToDate(Request("VisitDate"), Visitdate, "dd/MM/yyyy")
        Else
            Visitdate = DateTime.Now
        End If

        spatno = Request("Pt_No")
        DoCode = Request("DoCode")

        Dim VisitNo As String
        ' VisitNo falls back to an empty string for the kin lookup. GetNurseNotes below is given
        ' the raw Request("VisitNo") instead.
        If Not IsNothing(Request("VisitNo")) Then
            VisitNo = Request("VisitNo")
        Else
            VisitNo = ""
        End If

        Try
            If spatno.Length > 0 Then

                ' Row 0 is read with no row-count check, so the patient lookup is expected to
                ' return at least one row for this patient number and visit date.
                dtPatDetails = _objCaredeskBLL.GetPatientDetails(spatno, Visitdate)
                spatname = IIf(IsDBNull(dtPatDetails.Rows(0)("PTC_PTNAME")), "", dtPatDetails.Rows(0)("PTC_PTNAME"))
                Dim dtkin As DataTable
                dtkin = _objCaredeskBLL.GetPatientKinDetails(spatno, VisitNo)
                ' Kin data comes from the kin table when it exists. PTC_KINCONTACTNO on the
                ' patient row is used only when that table is Nothing. A kin table with zero rows
                ' leaves both kin fields as they were.
                If Not IsNothing(dtkin) Then
                    If dtkin.Rows.Count > 0 Then
                        If Not IsDBNull(dtkin.Rows(0)("ContactNo")) Then
                            txt_KinMobile.Value = dtkin.Rows(0)("ContactNo")
                        Else
                            txt_KinMobile.Value = ""
                        End If
                        If Not IsDBNull(dtkin.Rows(0)("ContactPerson")) Then
                            txt_nextof_kin.Value = dtkin.Rows(0)("ContactPerson")
                        Else
                            txt_nextof_kin.Value = ""
                        End If

                    End If
                Else
                    If Not IsDBNull(dtPatDetails.Rows(0)("PTC_KINCONTACTNO")) Then
                        txt_KinMobile.Value = dtPatDetails.Rows(0)("PTC_KINCONTACTNO")
                    Else
                        txt_KinMobile.Value = ""
                    End If
                End If
                _objCareDeskdto.PatientNo = spatno
                dtNurse = _objCaredeskBLL.GetNurseNotes(spatno, Request("VisitNo"), "")

                ' Edit mode needs both an existing note row and hdnNewMode "0". The left side uses
                ' AndAlso, so Rows.Count is never read on a Nothing table.
                If (dtNurse IsNot Nothing AndAlso dtNurse.Rows.Count > 0) And hdnNewMode.Value = "0" Then
                    hdnVsSlno.Value = Request("VisitNo")
                    '***To Load the previous and next values
                    If Not IsDBNull(dtNurse.Rows(0)("NA_CODE")) Then
                        ' NA_CODE is converted with CInt before it is stored. Both this value and
                        ' NA_SLNO identify the note loaded for editing.
                        hdnNaCode.Value = CInt(dtNurse.Rows(0)("NA_CODE"))
                        RunScript("$('#hdnNaCode').val('" & hdnNaCode.Value & "');", True)
                    End If
                    If Not IsDBNull(dtNurse.Rows(0)("NA_SLNO")) Then
                        hdnNaSlno.Value = CInt(dtNurse.Rows(0)("NA_SLNO"))
                        RunScript("$('#hdnNaSlno').val('" & hdnNaSlno.Value & "');", True)
                    Else
                        hdnNaSlno.Value = ""
                        RunScript("$('#hdnNaSlno').val('');", True)
                    End If
                    ' Page mode 1 marks an existing note. The new-note branch below sets it to 0.
                    hdnPageMode.Value = 1
                    RunScript("$('#hdnPageMode').val('1');", True)

                    If Not IsDBNull(dtNurse.Rows(0)("ENT_DATE")) Then
                        ' EntDate is rebuilt by formatting ENT_DATE as "dd/MM/yyyy hh:mm:ss tt" and
                        ' parsing it back with the same pattern, so day and month are not swapped
                        ' and the time is kept to the second. When ENT_DATE is null, EntDate stays
                        ' DateTime.MinValue.
                        Dim ActvDate As String = _genFun.GetDateString(CDate(dtNurse.Rows(0)("ENT_DATE")), "dd/MM/yyyy hh:mm:ss tt")
                        _genFun.ConvertToDate(ActvDate, EntDate, "dd/MM/yyyy hh:mm:ss tt")
                    End If
                    '***To Block the save for different Usercode
                    If CBool(hdnBlockEdit.Value) Then
                        If Not IsDBNull(dtNurse.Rows(0)("US_CODE")) Then
                            If dtNurse.Rows(0)("US_CODE") <> Session("UserCode") Then
                                btnSave.Enabled = False
                            Else
                                btnSave.Enabled = True
                            End If
                        End If
                    End If
                    ' ChkRecords becomes 1 only here, once prev/next navigation has been loaded
                    ' around this note. That suppresses the history load further down.
                    If Not IsDBNull(dtNurse.Rows(0)("NA_SLNO")) Then
                        LoadPrevNextAssessments(EntDate, CInt(dtNurse.Rows(0)("NA_SLNO")), "", "", "")
                        ChkRecords = 1
                    End If
                ElseIf (hdnNewMode.Value = "1" OrElse dtNurse Is Nothing OrElse dtNurse.Rows.Count = 0) Then
                    hdnVsSlno.Value = Request("VisitNo")
                    ' VisitNo comes from the query string, so it is JavaScript-string encoded
                    ' before it is placed inside the script literal.
                    RunScript("$('#hdnVsSlno').val('" & System.Web.HttpUtility.JavaScriptStringEncode(hdnVsSlno.Value) & "');", True)
                    hdnNaCode.Value = 0
                    hdnNaSlno.Value = 0
                    hdnPageMode.Value = 0
                    RunScript("$('#hdnNaCode').val('0');", True)
                    RunScript("$('#hdnNaSlno').val('0');", True)
                    RunScript("$('#hdnPageMode').val('0');", True)
                End If

                ' ChkRecords is still 0 in two cases: the new-note branch ran, or a note row
                ' existed but its NA_SLNO was null. In the first case EntDate is still
                ' DateTime.MinValue when it reaches LoadPrevNextAssessments.
                If ChkRecords = 0 Then
                    If objDocSet.LoadHistory = "Y" Then
                        PrevData = "Previous"
                        Resultset = "PrevHistory"
                        ' The history load uses the request's NASLNO, pt_no and DoCode rather than
                        ' values read above, with PrevData set to "Previous".
                        LoadPrevNextAssessments(EntDate, Request("NASLNO"), PrevData, Request("pt_no"), Request("DoCode"))
                        hdnPageMode.Value = 0
                        RunScript("$('#hdnPageMode').val('0');", True)
                    End If
                End If

                ' A supplied ENTDate key puts the page back into mode 1 even after the history
                ' branch set 0. The request ENTDate value itself is not read here.
                If Not IsNothing(Request("ENTDate")) And hdnNewMode.Value = "0" Then
                    hdnPageMode.Value = 1
                    RunScript("$('#hdnPageMode').val('1');", True)
                End If

                ' The note table is kept in session, and both navigation counters are reset to 0
                ' for every load.
                Session("dtNurse") = dtNurse
                Session("PrevCount") = 0
                Session("NextCount") = 0
            End If

            ' An empty DoCode or "All" clears the department. Any other code looks up the doctor
            ' and expects at least one row back.
            If DoCode.Length > 0 And Not DoCode = "All" Then
                Dim dtDoctor As DataTable
                dtDoctor = _objCaredeskBLL.GetDoctorName(DoCode)

                ' DT_CODE is copied only when DOC_NAME is non-null. When DOC_NAME is null,
                ' hdnDeptCode keeps its previous value.
                If Not IsDBNull(dtDoctor.Rows(0)("DOC_NAME")) Then
                    hdnDeptCode.Value = dtDoctor.Rows(0)("DT_CODE").ToString()
                End If
            Else
                hdnDeptCode.Value = ""
            End If
            ' Previous admissions are loaded even when Pt_No was empty. EntDate is
            ' DateTime.MinValue unless a note's ENT_DATE was read above.
            LoadPreviousAdmissions(EntDate)

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the pain-scale image and the visibility of the odd-numbered pain checkboxes from the
    ''' PAINSCALE setting for the session's hospital code. The settings fetch sits before the Try
    ''' block, so its exceptions are not logged here.
    ''' </summary>
    Public Sub LoadPainDiv()
        Dim Paintype As String = ""
        Dim objCareDeskSettingsdto As CareDeskSettingsDto
        Dim objCareDeskSettingsBll As New CareDeskSettingsBLL
        objCareDeskSettingsdto = objCareDeskSettingsBll.GetCareDeskSettings(Session("hocode"))
        Paintype = objCareDeskSettingsdto.PAINSCALE
        Try
            ' The scale type is also stored in a hidden field for client script. "U" selects the
            ' UPainScore image and shows checkboxes 1, 3, 5, 7 and 9. Any other value, including
            ' an empty one, uses PainScore and hides them.
            hidPainType.Value = Paintype
            If Paintype = "U" Then
                imgpainlevels.Src = "../img/UPainScore.jpg"
                chkpain1.Style.Add("display", "inline-block")
                chkpain3.Style.Add("display", "inline-block")
                chkpain5.Style.Add("display", "inline-block")
                chkpain7.Style.Add("display", "inline-block")
                chkpain9.Style.Add("display", "inline-block")

            Else
                imgpainlevels.Src = "../img/PainScore.jpg"
                chkpain1.Style.Add("display", "none")
                chkpain3.Style.Add("display", "none")
                chkpain5.Style.Add("display", "none")
                chkpain7.Style.Add("display", "none")
                chkpain9.Style.Add("display", "none")

            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try


    End Sub
    ''' <summary>
    ''' Binds the paediatric assessment categories, then builds a fixed seven-row
    ''' growth-and-development table. A null category table leaves that grid unbound, but the
    ''' milestone grid is still filled.
    ''' </summary>
    Public Sub fillGridPediatricAssess()
        Try
            Dim dtPedicAssesscategory As DataTable
            dtPedicAssesscategory = _objCaredeskBLL.GetPedAssessCatgory()
            If dtPedicAssesscategory IsNot Nothing Then
                gvPeadiacAssess.DataSource = dtPedicAssesscategory
                gvPeadiacAssess.DataBind()
            End If

            Dim dtGrowthAndDevlop As DataTable
            dtGrowthAndDevlop = New DataTable
            dtGrowthAndDevlop.Columns.Add(New DataColumn("Milestone"))
            dtGrowthAndDevlop.Columns.Add(New DataColumn("StatusCode"))
            dtGrowthAndDevlop.Columns.Add(New DataColumn("StatusDesc"))
            Dim dr As DataRow
            ' Each pass of i from 1 to 7 sets one milestone text, so the rows always appear in
            ' this order. StatusCode and StatusDesc are never assigned and stay DBNull.
            For i As Integer = 1 To 7

                dr = dtGrowthAndDevlop.NewRow()
                If i = 1 Then
                    dr("Milestone") = "Social Smile(4-8 weeks)"
                ElseIf i = 2 Then
                    dr("Milestone") = "Teething start(4-7 months)"
                ElseIf i = 3 Then
                    dr("Milestone") = "Sat alone unsupported(7 to 10months)"
                ElseIf i = 4 Then
                    dr("Milestone") = "Walked alone(12 to 18 moths)"
                ElseIf i = 5 Then
                    dr("Milestone") = "Used words(12 to 18 months)"
                ElseIf i = 6 Then
                    dr("Milestone") = "Used sentences(18 to 24 months)"
                ElseIf i = 7 Then
                    dr("Milestone") = "Toilet training(18 to 24 months)"
                End If

                dtGrowthAndDevlop.Rows.Add(dr)
            Next
            gvGrwthAndDev.DataSource = dtGrowthAndDevlop
            gvGrwthAndDev.DataBind()

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Binds a table that has the pain-assessment columns but no rows. The repeater therefore
    ''' starts empty while any column references in its templates still resolve.
    ''' </summary>
    Public Sub fillGridPainAssess()
        Try
            Dim dt As DataTable = New DataTable()
            dt.Columns.Add("slno")
            dt.Columns.Add("NP_location")
            dt.Columns.Add("NP_INTENSITY")
            dt.Columns.Add("NP_INTENSITYDESC")
            dt.Columns.Add("NCH_CODE")
            dt.Columns.Add("NP_FREQ")
            dt.Columns.Add("NP_DURATION")
            dt.Columns.Add("NP_CHAR")
            dt.Columns.Add("NP_RADIATION")
            RptrPainAssess.DataSource = dt
            RptrPainAssess.DataBind()

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Binds an empty procedures table with the slno, PD_CODE, PDC_DESC and ItemCancel columns, so
    ''' the repeater starts with no rows.
    ''' </summary>
    Public Sub fillGridMedicationProcedure()
        Try
            Dim dt As DataTable = New DataTable()
            dt.Columns.Add("slno")
            dt.Columns.Add("PD_CODE")
            dt.Columns.Add("PDC_DESC")
            dt.Columns.Add("ItemCancel")
            rptrProcedures.DataSource = dt
            rptrProcedures.DataBind()

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try


    End Sub
End Class
