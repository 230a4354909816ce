' Resets and fills the controls of a nurse-notes page, either for one tab or for all of them. When
' the request's EntryFrom is "CA", hidTabMenuID picks which tab's clear or fill routine runs; any
' other EntryFrom, or an unrecognised tab id, runs every routine. SetMode first loads lookups and
' grids, then either loads a saved assessment named by the ENTDate and NASLNO query values or
' falls back to patient details. LoadPrevNextAssessments pulls the assessment, pain scores,
' paediatric scores and procedures, binds them, and can lock Save for notes written by another
' user. Exceptions in the loaders are logged and not rethrown.
Imports System.Web.UI.WebControls

Partial Class CareDesk_NurseNotesGeneral
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Empties the free-text history and note fields and the arrival and accommodation choices. It
    ''' also sets the four hidden key fields to 0, both on the server control and, through queued
    ''' jQuery calls, in the browser by element id.
    ''' </summary>
    Public Sub clearTabCANUN()
        txtPastHistory.InnerText = String.Empty
        txtfamilyHistory.InnerText = String.Empty
        txtNurseNote.InnerText = String.Empty
        txtComplEntry.InnerText = String.Empty
        txtWaitingTime.Text = String.Empty
        rdoWaitInform.SelectedValue = 0
        btnlArrivalMode.ClearSelection()
        btnlAccommBy.ClearSelection()
        div_otherMode.Text = String.Empty
        divotheraccom.Text = String.Empty
        hdnNaCode.Value = 0
        hdnNaSlno.Value = 0
        hdnPageMode.Value = 0
        hdnVsSlno.Value = 0
        ' The client-side reset finds the fields by their id, so it only takes effect when the
        ' rendered ids equal these server names.
        RunScript("$('#hdnNaCode').val('0');", True)
        RunScript("$('#hdnNaSlno').val('0');", True)
        RunScript("$('#hdnPageMode').val('0');", True)
        RunScript("$('#hdnVsSlno').val('0');", True)
        ' ClearSelection above leaves no item chosen, and these two lines then select the option
        ' whose value is 0. The lists therefore end on that default rather than on an empty
        ' selection.
        btnlAccommBy.SelectedValue = 0
        btnlArrivalMode.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Unticks every psychosocial and habit checkbox and empties their text boxes. The dependent
    ''' "other", cigarette-count and quit-date boxes are also disabled.
    ''' </summary>
    Public Sub clearTabCAPSL()
        chkNoProblem.Checked = False
        chkChangBehav.Checked = False
        chkSchoolanx.Checked = False
        chkWithdwn.Checked = False
        chkAnxty.Checked = False
        chkCommwell.Checked = False
        chkIrritable.Checked = False
        chkAngry.Checked = False
        chkCombative.Checked = False
        chkHyperactive.Checked = False
        chkDepression.Checked = False
        chkCrying2.Checked = False
        chkAggressive.Checked = False
        chkUnCoop.Checked = False
        chkAgitated.Checked = False
        chkNervousness.Checked = False
        chkother.Checked = False
        txtPhsycologyOther.Enabled = False
        txtPhsycologyOther.Text = String.Empty
        txtLivingWith.Text = String.Empty
        txtRelationship.Text = String.Empty
        txtNoPLW.Text = String.Empty
        txtFathersJob.Text = String.Empty
        chkInsurance.Checked = False
        chkSmoking.Checked = False
        txtNoCigarette.Enabled = False
        txtNoCigarette.Text = String.Empty
        chkQuit.Checked = False
        txtQWhen.Enabled = False
        chkAlcoholic.Checked = False
        txtAlcoholperday.Text = String.Empty
        chkStopped.Checked = False
        txtAlcoholStop.Text = String.Empty
        txtQWhen.Text = String.Empty
        ChkEducation.Checked = False
        ' The job list is reset to the item with value "2", not to an empty selection, so that
        ' option must exist in the list.
        btnlJob.SelectedValue = "2"
    End Sub
    ''' <summary>
    ''' Resets presence-of-pain to the value "2" and unticks the eleven pain-score boxes, chkpain0
    ''' through chkpain10.
    ''' </summary>
    Public Sub clearTabCAPAA()
        rbtnlPresenceofPain.SelectedValue = "2"
        ' A client click is queued on the list so that any page script wired to it runs against
        ' the reset value.
        _genFun.RunScript(Me, "$('#rbtnlPresenceofPain').click();", True)
        chkpain0.Checked = False
        chkpain1.Checked = False
        chkpain2.Checked = False
        chkpain3.Checked = False
        chkpain4.Checked = False
        chkpain5.Checked = False
        chkpain6.Checked = False
        chkpain7.Checked = False
        chkpain8.Checked = False
        chkpain9.Checked = False
        chkpain10.Checked = False
    End Sub

    ''' <summary>
    ''' Unticks the diet, feeding, self-care, musculoskeletal and assistance checkboxes and empties
    ''' and disables their text boxes. Food type goes back to "2".
    ''' </summary>
    Public Sub clearTabCANUL()
        chkNormaldiet.Checked = False
        chkSpecDiet.Checked = False
        txtspecdiet.Enabled = False
        txtspecdiet.Text = String.Empty
        chkBMI.Checked = False
        chkBrFeeding.Checked = False
        chkBottlefeed.Checked = False
        chktubefeed.Checked = False
        txtfrequency.Enabled = False
        txtfrequency.Text = String.Empty
        txtformula.Enabled = False
        txtformula.Text = String.Empty
        txtformulatype.Enabled = False
        txtformulatype.Text = String.Empty
        txtDuration.Enabled = False
        txtDuration.Text = String.Empty
        txtAmount.Enabled = False
        txtAmount.Text = String.Empty
        txtAmount1.Enabled = False
        txtAmount1.Text = String.Empty
        chkSolids.Checked = False
        txtBottleFrequency.Enabled = False
        txtBottleFrequency.Text = String.Empty
        txtTubeFrequency.Enabled = False
        txtTubeFrequency.Text = String.Empty
        chkSelfCaring.Checked = False
        chkSupervision.Checked = False
        ' The sub-options under self-caring and musculoskeletal are HTML checkboxes, so they are
        ' locked with Disabled rather than Enabled.
        chkSupervision.Disabled = True
        chkfeeding.Disabled = True
        chkfeeding.Checked = False
        chkToiletering.Disabled = True
        chkToiletering.Checked = False
        chkHygiene.Disabled = True
        chkHygiene.Checked = False
        chkAmbulation.Disabled = True
        chkAmbulation.Checked = False
        chkMusculo.Checked = False
        chkDeformities.Disabled = True
        chkDeformities.Checked = False
        chkAmputee.Disabled = True
        chkAmputee.Checked = False
        chkContractures.Disabled = True
        chkContractures.Checked = False
        chkBedridden.Disabled = True
        chkBedridden.Checked = False
        chkassiDevice.Checked = False
        chkNone.Checked = False
        chkNutrifeeding.Checked = False
        txtNutritinalfeed.Enabled = False
        txtNutritinalfeed.Text = String.Empty
        chkfunctionalstat.Checked = False
        txtfuncStatus.Enabled = False
        txtfuncStatus.Text = String.Empty
        rbtnlFoodType.SelectedValue = "2"
    End Sub

    ''' <summary>
    ''' Unbinding leaves the grid with no rows. FillPeadiacAssess indexes grid rows by position, so
    ''' the grid must be rebound, as fillGridPediatricAssess is called for, before scores can be
    ''' written back into it.
    ''' </summary>
    Public Sub clearTabCAPEA()
        gvPeadiacAssess.DataSource = Nothing
        gvPeadiacAssess.DataBind()
    End Sub
    ''' <summary>
    ''' Resets the medication tab. Respiration goes to "5", immunisation to "3" and tetanus to "2",
    ''' and the tetanus date picker is disabled and emptied.
    ''' </summary>
    Public Sub clearTabCAMEP()
        txtMedDetails.InnerText = String.Empty
        txtPastMedDetails.InnerText = String.Empty
        rbtnlRespirationTypes.SelectedValue = "5"
        isImmunistionUptoDate.SelectedValue = "3"
        rbtnltetanusdate.SelectedValue = "2"
        dpTetDate.Disabled = True
        dpTetDate.Value = String.Empty
        chkViagraUse.Checked = False
    End Sub

    ''' <summary>
    ''' Clears the examination tab. Its respiration reset to "5" duplicates the one in
    ''' clearTabCAMEP, so clearing either tab resets that list.
    ''' </summary>
    Public Sub clearTabCAEMY()
        txtPEFR.Text = String.Empty
        chkTriage.Checked = False
        txtTriageDate.Value = String.Empty
        chkNormalBrSound.Checked = False
        chkfile.Checked = False
        chkvisit.Checked = False
        txtLocation.Value = String.Empty
        txtRight.Text = String.Empty
        txtLeft.Text = String.Empty
        chkLMPDate.Checked = False
        txtLMPDate.Value = String.Empty
        txtPregDays.Text = String.Empty
        chkLMPOther.Checked = False
        txtLMPOther.Text = String.Empty
        ' Value 0 matches the blank row that FillDropDowns inserts at the top of each of these
        ' four lookups.
        ddlBGMeter.SelectedValue = 0
        ddlInjDevice.SelectedValue = 0
        ddlNeedle.SelectedValue = 0
        ddlInfilterate.SelectedValue = 0
        rbtnlRespirationTypes.SelectedValue = "5"
        txtRespirationOther.Text = String.Empty
        txtPEFR.Text = String.Empty
        chkAlert.Checked = False
        chkResponcePain.Checked = False
        chkResponseVoice.Checked = False
        chkUnresponsive.Checked = False
        txtGCS.Text = String.Empty
        chkVision.Checked = False
        chkHearing.Checked = False
        chkEROther.Checked = False
        chkSpeaking.Checked = False
        chkChangesAmbulation.Checked = False
        txtOtherChanges.Text = String.Empty
        txtAttendeddate.Value = String.Empty
        txtAttendeddoctor.Value = String.Empty
        ChkAttendeddate.Checked = False
        hidattendeddoctor.Value = String.Empty
        ' The three Glasgow-scale lists also go back to value 0, so each needs an option with that
        ' value.
        ddlEyeopening.SelectedValue = 0
        ddlMotorResponse.SelectedValue = 0
        ddlVerbalResponse.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Clears only the tab in use when the page was opened with EntryFrom "CA". For example, with
    ''' tab CAPSL only the psychosocial fields are reset, while a request with no EntryFrom resets
    ''' all seven tabs.
    ''' </summary>
    Public Sub clearControls()
        If Request("EntryFrom") = "CA" Then
            If hidTabMenuID.Value = "CANUN" Then
                clearTabCANUN()
            ElseIf hidTabMenuID.Value = "CAPSL" Then
                clearTabCAPSL()
            ElseIf hidTabMenuID.Value = "CAPAA" Then
                clearTabCAPAA()
            ElseIf hidTabMenuID.Value = "CANUL" Then
                clearTabCANUL()
            ElseIf hidTabMenuID.Value = "CAPEA" Then
                clearTabCAPEA()
            ElseIf hidTabMenuID.Value = "CAMEP" Then
                clearTabCAMEP()
            ElseIf hidTabMenuID.Value = "CAEMY" Then
                clearTabCAEMY()
            Else
                clearTabCANUN()
                clearTabCAPSL()
                clearTabCAPAA()
                clearTabCANUL()
                clearTabCAPEA()
                clearTabCAMEP()
                clearTabCAEMY()
            End If
        Else
            clearTabCANUN()
            clearTabCAPSL()
            clearTabCAPAA()
            clearTabCANUL()
            clearTabCAPEA()
            clearTabCAMEP()
            clearTabCAEMY()
        End If

    End Sub
    ''' <summary>
    ''' Loads four lookup lists for the department in hdnDeptCode. Each gets a blank row at index 0
    ''' with code 0, so every list opens on an empty choice that the clear routines can reselect
    ''' with SelectedValue = 0.
    ''' </summary>
    Public Sub FillDropDowns()
        Try
            Dim dtBGMeter As DataTable = _objCaredeskBLL.GetAllBGMeter(hdnDeptCode.Value)
            Dim drBGMeter As DataRow = dtBGMeter.NewRow()
            ' The blank row is built with NewRow so it carries the table's own columns, and
            ' InsertAt places it ahead of the fetched rows.
            drBGMeter("BG_CODE") = 0
            drBGMeter("BG_DESC") = ""
            dtBGMeter.Rows.InsertAt(drBGMeter, 0)
            ddlBGMeter.DataSource = dtBGMeter
            ' Calling ToString on a DataColumn yields its name, so the text and value fields are
            ' BG_DESC and BG_CODE.
            ddlBGMeter.DataTextField = dtBGMeter.Columns("BG_DESC").ToString()
            ddlBGMeter.DataValueField = dtBGMeter.Columns("BG_CODE").ToString()
            ddlBGMeter.DataBind()

            Dim dtInfDev As DataTable = _objCaredeskBLL.GetAllInjDevices(hdnDeptCode.Value)
            Dim drInfDev As DataRow = dtInfDev.NewRow()
            drInfDev("INJ_CODE") = 0
            drInfDev("INJ_DESC") = ""
            dtInfDev.Rows.InsertAt(drInfDev, 0)
            ddlInjDevice.DataSource = dtInfDev
            ddlInjDevice.DataTextField = dtInfDev.Columns("INJ_DESC").ToString()
            ddlInjDevice.DataValueField = dtInfDev.Columns("INJ_CODE").ToString()
            ddlInjDevice.DataBind()

            Dim dtNeedles As DataTable = _objCaredeskBLL.GetAllNeedleDetails(hdnDeptCode.Value)
            Dim drNeedle As DataRow = dtNeedles.NewRow()
            drNeedle("nee_code") = 0
            drNeedle("nee_desc") = ""
            dtNeedles.Rows.InsertAt(drNeedle, 0)
            ddlNeedle.DataSource = dtNeedles
            ddlNeedle.DataTextField = dtNeedles.Columns("nee_desc").ToString()
            ddlNeedle.DataValueField = dtNeedles.Columns("nee_code").ToString()
            ddlNeedle.DataBind()


            Dim dtInfiltrate As DataTable = _objCaredeskBLL.GetInfiltrate(hdnDeptCode.Value)
            Dim drInfiltrate As DataRow = dtInfiltrate.NewRow()
            drInfiltrate("in_code") = 0
            drInfiltrate("in_desc") = ""
            dtInfiltrate.Rows.InsertAt(drInfiltrate, 0)
            ddlInfilterate.DataSource = dtInfiltrate
            ddlInfilterate.DataTextField = dtInfiltrate.Columns("in_desc").ToString()
            ddlInfilterate.DataValueField = dtInfiltrate.Columns("in_code").ToString()
            ddlInfilterate.DataBind()

        Catch ex As Exception
            ' A failure stops the remaining lists from binding, but lists already bound keep their
            ' data. The error is logged with the method name and raw URL and is not rethrown.
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Chooses what to load. A non-CA request loads everything, while a CA request loads only the
    ''' active tab's data; for example, tab CAPAA binds only the pain grid. Any other tab loads all
    ''' four.
    ''' </summary>
    Public Sub SetMode()
        If Request("EntryFrom") <> "CA" Then
            FillDropDowns()
            fillGridPediatricAssess()
            fillGridPainAssess()
            fillGridMedicationProcedure()
        ElseIf Request("EntryFrom") = "CA" Then
            If hidTabMenuID.Value = "CAEMY" Then
                FillDropDowns()
            ElseIf hidTabMenuID.Value = "CAPEA" Then
                fillGridPediatricAssess()
            ElseIf hidTabMenuID.Value = "CAPAA" Then
                fillGridPainAssess()
            ElseIf hidTabMenuID.Value = "CAMEP" Then
                fillGridMedicationProcedure()
            Else
                FillDropDowns()
                fillGridPediatricAssess()
                fillGridPainAssess()
                fillGridMedicationProcedure()
            End If
        End If
        Dim dtDate As Date
        ' A saved assessment is loaded only when both ENTDate and NASLNO are present and
        ' hdnNewMode is "0". Otherwise the page shows patient details for a new entry.
        If Not IsNothing(Request("ENTDate")) And Not IsNothing(Request("NASLNO")) And hdnNewMode.Value = "0" Then
            _genFun.ConvertToDate(Request("ENTDate"), dtDate, "dd/MM/yyyy hh:mm:ss tt")
            LoadPrevNextAssessments(dtDate, CInt(Request("NASLNO")), "", "", "")
        Else
            LoadPatientDetails()
        End If
    End Sub

    ''' <summary>
    ''' Fetches the assessment and three related tables by NaSlno, with patient and doctor codes
    ''' taken from the query string. Nothing is bound unless the main assessment table has rows.
    ''' Resultset chooses between loading it as previous history or as the current record.
    ''' </summary>
    Public Sub LoadPrevNextAssessments(ByVal ENT_date As Date, ByVal NaSlno As Integer, Optional ByVal PrevData As String = "", Optional ByVal PtNo As String = "", Optional ByVal DoCode As String = "")
        Try
            Dim dtPrevNextAssessment As DataTable = _objCaredeskBLL.LoadPrevNextAsssessments(ENT_date, NaSlno, PrevData, Request("pt_no"), Request("DoCode"), "")
            Dim dtAssessment As DataTable = _objCaredeskBLL.GetPainAssessments(NaSlno)
            Dim dtPAEmergency As DataTable = _objCaredeskBLL.GetPeadiacAssess(NaSlno, PrevData, Request("pt_no"), Request("DoCode"))
            Dim dtProc As DataTable = _objCaredeskBLL.GetNurseProc(NaSlno)
            If dtPrevNextAssessment IsNot Nothing AndAlso dtPrevNextAssessment.Rows.Count > 0 Then
                If Resultset = "PrevHistory" Then
                    LoadPreviousValuestoControls(dtPrevNextAssessment)
                Else
                    LoadValuestoControls(dtPrevNextAssessment)
                End If
                If (dtPrevNextAssessment IsNot Nothing) Then
                    Dim NurseCode As String = _objCaredeskBLL.GetNurseNotesOnDate(Request("Pt_No"), Request("VisitNo"), CStr(NaSlno))
                    ' Save is locked only when edit blocking is on, a nurse code exists for this
                    ' note, and that code differs from the session user's. In every other case the
                    ' button's state is left as it was.
                    If CBool(hdnBlockEdit.Value) AndAlso Not String.IsNullOrEmpty(NurseCode) Then
                        If NurseCode <> Session("UserCode") Then
                            btnSave.Enabled = False
                        Else
                            btnSave.Enabled = True
                        End If
                    End If

                    If Not dtAssessment Is Nothing Then
                        If dtAssessment.Rows.Count > 0 Then
                            ' Adds a display label for each 0 to 10 intensity. Even scores get a
                            ' text label and odd scores only the number; for example, 4 becomes
                            ' "4-Moderate Pain" and 7 becomes "7". Any value outside 0 to 10
                            ' leaves the label as DBNull.
                            dtAssessment.Columns.Add(New DataColumn("NP_INTENSITYDESC"))
                            For Each dr As DataRow In dtAssessment.Rows
                                Dim intensity As Object = dr("NP_INTENSITY")
                                Select Case intensity
                                    Case 0
                                        dr("NP_INTENSITYDESC") = "0-No Pain"
                                    Case 1
                                        dr("NP_INTENSITYDESC") = "1"
                                    Case 2
                                        dr("NP_INTENSITYDESC") = "2-Mild Pain"
                                    Case 3
                                        dr("NP_INTENSITYDESC") = "3"
                                    Case 4
                                        dr("NP_INTENSITYDESC") = "4-Moderate Pain"
                                    Case 5
                                        dr("NP_INTENSITYDESC") = "5"
                                    Case 6
                                        dr("NP_INTENSITYDESC") = "6-Severe Pain"
                                    Case 7
                                        dr("NP_INTENSITYDESC") = "7"
                                    Case 8
                                        dr("NP_INTENSITYDESC") = "8-Very Severe Pain"
                                    Case 9
                                        dr("NP_INTENSITYDESC") = "9"
                                    Case 10
                                        dr("NP_INTENSITYDESC") = "10-Worst Possible Pain"
                                End Select
                                ' AcceptChanges marks the rows unchanged after each edit and has
                                ' no effect on what the repeater shows.
                                dtAssessment.AcceptChanges()
                            Next
                            ' An empty ItemCancel column is added to both the pain and procedure
                            ' tables before they are bound to their repeaters.
                            dtAssessment.Columns.Add("ItemCancel")
                            RptrPainAssess.DataSource = dtAssessment
                            RptrPainAssess.DataBind()
                        End If
                    End If

                End If
                ' Paediatric scores are applied whatever the pain result was, but this depends on
                ' the grid already holding bound rows.
                If dtPAEmergency IsNot Nothing AndAlso dtPAEmergency.Rows.Count > 0 Then
                    FillPeadiacAssess(dtPAEmergency)
                End If
                If dtProc IsNot Nothing AndAlso dtProc.Rows.Count > 0 Then
                    dtProc.Columns.Add("ItemCancel")
                    rptrProcedures.DataSource = dtProc
                    rptrProcedures.DataBind()
                End If
                ' Previous admissions are loaded only on this found-record path and are keyed by
                ' the entry date.
                LoadPreviousAdmissions(ENT_date)
            Else
                ' When no assessment row comes back, no related data is bound and the user only
                ' sees this message.
                ShowMessage("No details found!..", True)
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Writes saved scores back into the already-bound paediatric grid. NF_SLNO is a 1-based row
    ''' position, so NF_SLNO 3 fills gvPeadiacAssess.Rows(2). A number past the grid's row count
    ''' raises an index error, which the Try in LoadPrevNextAssessments catches and logs.
    ''' </summary>
    Sub FillPeadiacAssess(ByVal dtpeadiac As DataTable)
        For i As Integer = 0 To dtpeadiac.Rows.Count - 1
            Dim ddlScore As DropDownList
            Dim no As Integer = CInt(dtpeadiac.Rows(i)("NF_SLNO"))
            ddlScore = gvPeadiacAssess.Rows(no - 1).FindControl("ddlScore")
            ' The stored score must match an option value in that row's ddlScore.
            ddlScore.SelectedValue = dtpeadiac.Rows(i)("NF_SCORE")
            Dim desc As TextBox
            desc = gvPeadiacAssess.Rows(no - 1).FindControl("txtDescription")
            ' A DBNull description becomes an empty string so that the text box never receives
            ' DBNull.
            desc.Text = IIf(Not IsDBNull(dtpeadiac.Rows(i)("NF_DESC")), dtpeadiac.Rows(i)("NF_DESC"), String.Empty)
        Next
    End Sub
End Class
