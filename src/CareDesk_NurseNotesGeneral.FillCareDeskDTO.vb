' Copies what the user entered on the nurse-notes page into the page's _objCareDeskdto object,
' ready to be saved. Check boxes become Y or N, radio lists become short letter codes, and free
' text is trimmed with each apostrophe doubled. Three child lists are built from grid and repeater
' rows: functional scores, pain entries and procedures. Some steps depend on order: procedure rows
' copy the patient number and assessment code set earlier, and the CA triage block at the end can
' overwrite the triage values set before it. Everything runs inside one Try whose Catch logs the
' error and does not rethrow.
Imports System.Web
Imports System.Web.Services
Imports System.IO
Imports System.Web.UI
Imports Cylaza
Imports Cylaza.Mediware
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Math
Imports System.Web.HttpContext
Imports System.Reflection
Imports System
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

Partial Class CareDesk_NurseNotesGeneral
    Inherits System.Web.UI.Page


    '---- ---- ---- SUB ROUTINES ---- ---- ---- --
    Sub FillCareDeskDTO()
        ' Any exception ends the fill early and goes to the Catch. This includes a missing Pt_No
        ' or UserCode key, because Request and Session return Nothing and the member call on it
        ' throws. The DTO can then be left only partly filled.
        Try
            ' The fill runs only when a patient number is present. An empty Pt_No leaves every DTO
            ' field as it was.
            If Request("Pt_No").Length > 0 Then
                _objCareDeskdto.MultiHospitalCode = Session("HoCode")
                _objCareDeskdto.KinMobNo = txt_KinMobile.Value
                _objCareDeskdto.NextOfKin = txt_nextof_kin.Value.Trim
                _objCareDeskdto.PastHistory = txtPastHistory.InnerText.Trim()
                _objCareDeskdto.FamilyHistory = txtfamilyHistory.InnerText.Trim()
                _objCareDeskdto.Complaints = txtComplEntry.InnerText.Trim()
                _objCareDeskdto.NurseNotes = txtNurseNote.InnerText.Trim()
                ' Radio-list positions map to stored letter codes: 0 clears the mode, and 1 to 5
                ' give A, S, W, C and O. With no selection no branch matches, so ModeofArrival
                ' keeps its earlier value.
                If btnlArrivalMode.SelectedValue = "0" Then
                    _objCareDeskdto.ModeofArrival = ""
                ElseIf btnlArrivalMode.SelectedValue = "1" Then
                    _objCareDeskdto.ModeofArrival = "A"
                ElseIf btnlArrivalMode.SelectedValue = "2" Then
                    _objCareDeskdto.ModeofArrival = "S"
                ElseIf btnlArrivalMode.SelectedValue = "3" Then
                    _objCareDeskdto.ModeofArrival = "W"
                ElseIf btnlArrivalMode.SelectedValue = "4" Then
                    _objCareDeskdto.ModeofArrival = "C"
                ElseIf btnlArrivalMode.SelectedValue = "5" Then
                    _objCareDeskdto.ModeofArrival = "O"
                    ' The other-mode text is read only for option 5, and other choices do not
                    ' reset othrmodeofArrival. Replace doubles each apostrophe, so O'Neil becomes
                    ' O''Neil, the form used inside SQL string literals.
                    _objCareDeskdto.othrmodeofArrival = div_otherMode.Text.Trim.Replace("'", "''")
                End If
                ' Uses the same scheme as arrival mode: 0 clears, 1 to 4 give S, R, P and O, and
                ' only O reads the other-companion text.
                If btnlAccommBy.SelectedValue = "0" Then
                    _objCareDeskdto.AccompaniedBy = ""
                ElseIf btnlAccommBy.SelectedValue = "1" Then
                    _objCareDeskdto.AccompaniedBy = "S"
                ElseIf btnlAccommBy.SelectedValue = "2" Then
                    _objCareDeskdto.AccompaniedBy = "R"
                ElseIf btnlAccommBy.SelectedValue = "3" Then
                    _objCareDeskdto.AccompaniedBy = "P"
                ElseIf btnlAccommBy.SelectedValue = "4" Then
                    _objCareDeskdto.AccompaniedBy = "O"
                    _objCareDeskdto.othrAccompanied = divotheraccom.Text.Trim.Replace("'", "''")
                End If
                ' Only positions 0 and 1 are mapped, to N and Y. No selection leaves
                ' WaitingInformed unchanged.
                If rdoWaitInform.SelectedValue = "0" Then
                    _objCareDeskdto.WaitingInformed = "N"
                ElseIf rdoWaitInform.SelectedValue = "1" Then
                    _objCareDeskdto.WaitingInformed = "Y"
                End If
                _objCareDeskdto.ExpectedWaitingTime = txtWaitingTime.Text.Trim.Replace("'", "''")
                ' IIf evaluates both branches and returns Object. Here both branches are fixed
                ' strings, so each check box simply becomes Y or N.
                _objCareDeskdto.PSYCHO_NONE = IIf(chkNoProblem.Checked = True, "Y", "N")
                If chkChangBehav.Checked = True Then
                    _objCareDeskdto.ChangeBehaviour = "Y"
                Else
                    _objCareDeskdto.ChangeBehaviour = "N"
                End If
                If chkWithdwn.Checked = True Then
                    _objCareDeskdto.WithDrawn = "Y"
                Else
                    _objCareDeskdto.WithDrawn = "N"
                End If
                If chkSchoolanx.Checked = True Then
                    _objCareDeskdto.SchoolAnx = "Y"
                Else
                    _objCareDeskdto.SchoolAnx = "N"
                End If
                If chkAnxty.Checked = True Then
                    _objCareDeskdto.ANX = "Y"
                Else
                    _objCareDeskdto.ANX = "N"
                End If
                _objCareDeskdto.COMMUNICATE = IIf(chkCommwell.Checked = True, "Y", "N")
                _objCareDeskdto.IRRITABLE = IIf(chkIrritable.Checked = True, "Y", "N")
                _objCareDeskdto.Angry = IIf(chkAngry.Checked = True, "Y", "N")
                _objCareDeskdto.Combative = IIf(chkCombative.Checked = True, "Y", "N")
                _objCareDeskdto.HyperActive = IIf(chkHyperactive.Checked = True, "Y", "N")
                _objCareDeskdto.Depression = IIf(chkDepression.Checked = True, "Y", "N")
                _objCareDeskdto.AGGRESSIVE = IIf(chkAggressive.Checked = True, "Y", "N")
                _objCareDeskdto.CRYING = IIf(chkCrying2.Checked = True, "Y", "N")
                _objCareDeskdto.UnCoop = IIf(chkUnCoop.Checked = True, "Y", "N")
                _objCareDeskdto.Agitated = IIf(chkAgitated.Checked = True, "Y", "N")
                _objCareDeskdto.Nervous = IIf(chkNervousness.Checked = True, "Y", "N")
                _objCareDeskdto.Other = IIf(chkother.Checked = True, "Y", "N")
                ' The psychology other text is kept only while the Other box is ticked. Unticking
                ' sets it to Nothing, so earlier text is not carried into the save.
                If chkother.Checked = True Then
                    _objCareDeskdto.OPC_PHY_OTHER = txtPhsycologyOther.Text.Trim.Replace("'", "''")
                Else
                    _objCareDeskdto.OPC_PHY_OTHER = Nothing
                End If
                _objCareDeskdto.opc_living = txtLivingWith.Text.Trim.Replace("'", "''")
                _objCareDeskdto.Opc_relation = txtRelationship.Text.Trim.Replace("'", "''")
                ' A blank count becomes the integer 0; otherwise the text itself is passed and
                ' converted implicitly by the property. For example, blank gives 0 and 3 gives 3.
                _objCareDeskdto.Opn_No_People = IIf(txtNoPLW.Text <> "", txtNoPLW.Text.Replace("'", "''"), 0)
                _objCareDeskdto.Father = txtFathersJob.Text.Trim.Replace("'", "''")
                ' Position 0 means Y and position 1 means N.
                If btnlJob.SelectedValue = "0" Then
                    _objCareDeskdto.Job = "Y"
                ElseIf btnlJob.SelectedValue = "1" Then
                    _objCareDeskdto.Job = "N"
                ElseIf btnlJob.SelectedValue <> "" Or btnlJob.SelectedValue = "2" Then
                    _objCareDeskdto.Job = ""
                End If
                _objCareDeskdto.EDUCATION = IIf(ChkEducation.Checked = True, "Y", "N")
                _objCareDeskdto.Smoking = IIf(chkSmoking.Checked = True, "Y", "N")
                _objCareDeskdto.No_Sig = IIf(txtNoCigarette.Text <> "", txtNoCigarette.Text.Replace("'", "''"), 0)
                _objCareDeskdto.Quit = IIf(chkQuit.Checked = True, "Y", "N")
                _objCareDeskdto.Quit_when = txtQWhen.Text.Trim.Replace("'", "''")
                _objCareDeskdto.ALCOHOL = IIf(chkAlcoholic.Checked = True, "Y", "N")
                _objCareDeskdto.NUMOFALCOHOL = IIf(txtAlcoholperday.Text <> "", txtAlcoholperday.Text.Replace("'", "''"), 0)
                _objCareDeskdto.ALCOHOLQUIT = IIf(chkStopped.Checked = True, "Y", "N")
                _objCareDeskdto.ALCOHOLQUITWHEN = txtAlcoholStop.Text.Trim.Replace("'", "''")
                _objCareDeskdto.Insurance = IIf(chkInsurance.Checked = True, "Y", "N")
                ' Position 0 means pain is present (Y) and 1 means absent (N). The same 0
                ' selection decides further down whether pain rows are collected.
                If rbtnlPresenceofPain.SelectedValue = "0" Then
                    _objCareDeskdto.Pain = "Y"
                ElseIf rbtnlPresenceofPain.SelectedValue = "1" Then
                    _objCareDeskdto.Pain = "N"
                ElseIf rbtnlPresenceofPain.SelectedValue <> "" Or rbtnlPresenceofPain.SelectedValue <> "2" Then
                    _objCareDeskdto.Pain = ""
                End If
                _objCareDeskdto.NormalDiet = IIf(chkNormaldiet.Checked = True, "Y", "N")
                _objCareDeskdto.SpecialDiet = IIf(chkSpecDiet.Checked = True, "Y", "N")
                _objCareDeskdto.OpcSpecialDiet = txtspecdiet.Text.Trim.Replace("'", "''")
                _objCareDeskdto.BMIRange = IIf(chkBMI.Checked = True, "Y", "N")
                _objCareDeskdto.Breastfeed = IIf(chkBrFeeding.Checked = True, "Y", "N")
                _objCareDeskdto.BreastFreq = txtfrequency.Text.Trim.Replace("'", "''")
                _objCareDeskdto.BreastDuration = txtDuration.Text.Trim.Replace("'", "''")
                _objCareDeskdto.BreastSolids = IIf(chkSolids.Checked = True, "Y", "N")
                _objCareDeskdto.BottleFormula = IIf(chkBottlefeed.Checked = True, "Y", "N")
                _objCareDeskdto.BottleType = txtformula.Text.Trim.Replace("'", "''")
                _objCareDeskdto.BottleAmount = txtAmount.Text.Trim.Replace("'", "''")
                _objCareDeskdto.BottleFrq = txtBottleFrequency.Text.Trim.Replace("'", "''")
                _objCareDeskdto.TubeFeed = IIf(chktubefeed.Checked = True, "Y", "N")
                _objCareDeskdto.TubeFormula = txtformulatype.Text.Trim.Replace("'", "''")
                _objCareDeskdto.TubeAmount = txtAmount1.Text.Trim.Replace("'", "''")
                _objCareDeskdto.TubeFrequency = txtTubeFrequency.Text.Trim.Replace("'", "''")
                _objCareDeskdto.SelfCare = IIf(chkSelfCaring.Checked = True, "Y", "N")
                _objCareDeskdto.SuperVision = IIf(chkSupervision.Checked = True, "Y", "N")
                _objCareDeskdto.Feeding = IIf(chkfeeding.Checked = True, "Y", "N")
                _objCareDeskdto.Toiletering = IIf(chkToiletering.Checked = True, "Y", "N")
                _objCareDeskdto.Hygiene = IIf(chkHygiene.Checked = True, "Y", "N")
                _objCareDeskdto.Ambutation = IIf(chkAmbulation.Checked = True, "Y", "N")
                _objCareDeskdto.Musculo = IIf(chkMusculo.Checked = True, "Y", "N")
                _objCareDeskdto.Deformities = IIf(chkDeformities.Checked = True, "Y", "N")
                _objCareDeskdto.Ambutee = IIf(chkAmputee.Checked = True, "Y", "N")
                _objCareDeskdto.Contracta = IIf(chkContractures.Checked = True, "Y", "N")
                _objCareDeskdto.Bedridden = IIf(chkBedridden.Checked = True, "Y", "N")
                _objCareDeskdto.Assist_None = IIf(chkNone.Checked = True, "Y", "N")
                _objCareDeskdto.Assist_Use = IIf(chkassiDevice.Checked = True, "Y", "N")
                _objCareDeskdto.NUTRI_SCREEN = IIf(chkNutrifeeding.Checked = True, "Y", "N")
                _objCareDeskdto.NUTRI_SPECIFY = txtNutritinalfeed.Text.Trim.Replace("'", "''")
                _objCareDeskdto.FUNCT_SCREEN = IIf(chkfunctionalstat.Checked = True, "Y", "N")
                _objCareDeskdto.FUNCT_SPECIFY = txtfuncStatus.Text.Trim.Replace("'", "''")
                ' The food-type values are already the stored letters V or N, so they are copied
                ' unchanged.
                If rbtnlFoodType.SelectedValue = "V" Then
                    _objCareDeskdto.vegOrNonVeg = "V"
                ElseIf rbtnlFoodType.SelectedValue = "N" Then
                    _objCareDeskdto.vegOrNonVeg = "N"
                ElseIf rbtnlFoodType.SelectedValue <> "" Or rbtnlFoodType.SelectedValue <> "2" Then
                    _objCareDeskdto.vegOrNonVeg = ""
                End If
                ' Page mode, visit serial and assessment keys come from hidden fields on the form.
                ' Visit status, date, patient and doctor come from the request.
                _objCareDeskdto.PageMode = hdnPageMode.Value
                _objCareDeskdto.VisitStatus = Request("VisitStatus")
                ' VisitDate is converted only when the request carries one; otherwise the DTO
                ' keeps its earlier date.
                If IsNothing(Request("VisitDate")) = False Then
                    _genFun.ConvertToDate(Request("VisitDate"), _objCareDeskdto.VisitDate, "dd/MM/yyyy")
                End If
                ' PatientNo here and NACode a few lines down must be set before the procedures
                ' loop, which copies both into every procedure row.
                _objCareDeskdto.PatientNo = Request("Pt_No")
                _objCareDeskdto.DocCode = Request("DoCode")
                _objCareDeskdto.UserCode = Session("UserCode").ToString
                _objCareDeskdto.VisltSlNo = hdnVsSlno.Value
                _objCareDeskdto.NACode = hdnNaCode.Value
                _objCareDeskdto.NASlno = hdnNaSlno.Value
                ' Entry and edit dates are both stamped from the current time. The time is passed
                ' as text through the same dd/MM/yyyy conversion used for the request date.
                _genFun.ConvertToDate(System.DateTime.Now.ToString, _objCareDeskdto.ENT_DATE, "dd/MM/yyyy")
                _genFun.ConvertToDate(System.DateTime.Now.ToString, _objCareDeskdto.EditDate, "dd/MM/yyyy")
                _objCareDeskdto.PAIN_SCORE = getPainScore()
                Dim objNurseAssesFunctionality As NurseAssesFunctionality
                Dim hdnPeadiacCatCode As HiddenField
                Dim ddlScore As DropDownList
                Dim txtDescription As TextBox
                ' A new list replaces any earlier one, so calling the method again does not pile
                ' up duplicate rows.
                _objCareDeskdto.lstNurseAssessFun = New Generic.List(Of NurseAssesFunctionality)
                For i As Integer = 0 To gvPeadiacAssess.Rows.Count - 1
                    objNurseAssesFunctionality = New NurseAssesFunctionality
                    ' The found controls are used without a check. A grid row lacking any of the
                    ' three controls throws, and the Catch ends the whole fill.
                    hdnPeadiacCatCode = gvPeadiacAssess.Rows(i).Cells(0).FindControl("hdnCatCode")
                    ddlScore = gvPeadiacAssess.Rows(i).Cells(1).FindControl("ddlScore")
                    txtDescription = gvPeadiacAssess.Rows(i).Cells(2).FindControl("txtDescription")
                    ' A blank category code becomes 0 and a blank score becomes -1. The check
                    ' below uses -1 to drop rows that were never scored.
                    objNurseAssesFunctionality.NCCode = IIf(hdnPeadiacCatCode.Value <> "", hdnPeadiacCatCode.Value, 0)
                    objNurseAssesFunctionality.NFScore = IIf(ddlScore.SelectedValue <> "", ddlScore.SelectedValue, -1)
                    objNurseAssesFunctionality.NFDesc = txtDescription.Text.Trim.Replace("'", "''")
                    ' The serial number follows the grid row, not the count of kept rows. If only
                    ' rows 1 and 3 are scored, the list holds NFSlno 1 and 3.
                    objNurseAssesFunctionality.NFSlno = i + 1
                    If (objNurseAssesFunctionality.NFScore >= 0) Then
                        _objCareDeskdto.lstNurseAssessFun.Add(objNurseAssesFunctionality)
                    End If
                Next
                Dim RowCount As Integer
                Dim objNursePain As NurseAssesPain
                _objCareDeskdto.lstNursePain = New Generic.List(Of NurseAssesPain)
                ' Pain rows are gathered only when presence of pain is 0 (Y). AndAlso
                ' short-circuits, so CDbl never receives an empty string or 2. Selecting 1 gives
                ' CDbl of 1, which is not 0, so the list stays empty.
                If rbtnlPresenceofPain.SelectedValue <> "2" AndAlso rbtnlPresenceofPain.SelectedValue <> "" AndAlso CDbl(rbtnlPresenceofPain.SelectedValue) = 0 Then
                    With RptrPainAssess
                        ' RowCount numbers only the rows that are kept, so serials stay
                        ' contiguous. With item 0 cancelled and items 1 and 2 kept, they get
                        ' NpSlno 1 and 2.
                        RowCount = 1
                        For i As Integer = 0 To RptrPainAssess.Items.Count - 1
                            ' A hidden value of C marks a row the user removed on the client, and
                            ' such rows are skipped.
                            If (CType(.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden)).Value <> "C" Then
                                objNursePain = New NurseAssesPain
                                objNursePain.NpLocation = (CType(.Items(i).FindControl("hdnPainLocation"), HtmlInputHidden)).Value.Replace("'", "''")
                                objNursePain.NpIntensity = (CType(.Items(i).FindControl("hdnPainIntensity"), HtmlInputHidden)).Value
                                objNursePain.NpFrequency = (CType(.Items(i).FindControl("hdnPainFrequency"), HtmlInputHidden)).Value.Replace("'", "''")
                                objNursePain.NpDuration = (CType(.Items(i).FindControl("hdnPainDuration"), HtmlInputHidden)).Value.Replace("'", "''")
                                ' The pain character code is assigned only when it is not blank;
                                ' otherwise the new NurseAssesPain keeps its default.
                                If (CType(.Items(i).FindControl("hidPainCharacter"), HtmlInputHidden)).Value <> "" Then
                                    objNursePain.NCHCode = CType(.Items(i).FindControl("hidPainCharacter"), HtmlInputHidden).Value
                                End If
                                objNursePain.NPRadiation = (CType(.Items(i).FindControl("hdnRadiation"), HtmlInputHidden)).Value.Replace("'", "''")
                                objNursePain.NpSlno = RowCount
                                _objCareDeskdto.lstNursePain.Add(objNursePain)
                                RowCount = RowCount + 1
                            End If
                        Next
                    End With
                End If
                Dim objNurseProcedures As NurseProcedures
                _objCareDeskdto.lstNurseProcedure = New Generic.List(Of NurseProcedures)
                With rptrProcedures
                    ' RowCount is reused from the pain loop and restarted at 1, so procedures get
                    ' their own contiguous numbering.
                    RowCount = 1
                    For i As Integer = 0 To rptrProcedures.Items.Count - 1
                        If (CType(.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden)).Value <> "C" Then
                            objNurseProcedures = New NurseProcedures
                            ' Each procedure row copies the patient number, assessment code, user
                            ' and hospital code from the DTO and the session, so every row carries
                            ' its own keys.
                            objNurseProcedures.NProc_PTNO = _objCareDeskdto.PatientNo
                            objNurseProcedures.NProc_SLNO = RowCount
                            objNurseProcedures.NProc_PDCode = CType(.Items(i).FindControl("hdnProccode"), HtmlInputHidden).Value
                            objNurseProcedures.NProc_UserCode = Session("UserCode").ToString
                            objNurseProcedures.NProc_NACode = _objCareDeskdto.NACode
                            objNurseProcedures.NProc_MHCODE = Session("HoCode")
                            _objCareDeskdto.lstNurseProcedure.Add(objNurseProcedures)
                            RowCount = RowCount + 1
                        End If
                    Next
                End With
                ' Medication text areas are trimmed and have their apostrophes doubled, like the
                ' text boxes.
                _objCareDeskdto.Medication = txtMedDetails.InnerText.Trim.Replace("'", "''")
                _objCareDeskdto.PastMedication = txtPastMedDetails.InnerText.Trim.Replace("'", "''")
                ' Unlike the other radio lists, any value outside 0 to 2, including no selection,
                ' clears the immunisation flag to empty.
                If isImmunistionUptoDate.SelectedValue = "0" Then
                    _objCareDeskdto.IMMUN_UPTODATE = "Y"
                ElseIf isImmunistionUptoDate.SelectedValue = "1" Then
                    _objCareDeskdto.IMMUN_UPTODATE = "N"
                ElseIf isImmunistionUptoDate.SelectedValue = "2" Then
                    _objCareDeskdto.IMMUN_UPTODATE = "U"
                Else
                    _objCareDeskdto.IMMUN_UPTODATE = ""
                End If
                ' The tetanus date is read only for the yes answer. For 1 or 2, TETANUS_DATE is
                ' not touched here.
                If rbtnltetanusdate.SelectedValue = "0" Then
                    _objCareDeskdto.TETANUS = "Y"
                    _genFun.ConvertToDate(dpTetDate.Value, _objCareDeskdto.TETANUS_DATE, "dd/MM/yyyy")
                ElseIf rbtnltetanusdate.SelectedValue = "1" Then
                    _objCareDeskdto.TETANUS = "N"
                ElseIf rbtnltetanusdate.SelectedValue = "2" Then
                    _objCareDeskdto.TETANUS = ""
                End If
                _objCareDeskdto.VIAGRA = IIf(chkViagraUse.Checked = True, "Y", "N")
                ' Triage data is stored only when both the date box and the hidden triage value
                ' are filled; if the box is ticked but either is blank, nothing changes. Unticking
                ' clears TRIAGE_DATE, though the CA triage block at the end may set it again.
                If chkTriage.Checked = True Then
                    If txtTriageDate.Value <> "" And hdnTriage.Value <> "" Then
                        _genFun.ConvertToDate(txtTriageDate.Value, _objCareDeskdto.TRIAGE_DATE, "dd/MM/yyyy hh:mm:ss tt")
                        _objCareDeskdto.CATriageExist = True
                        _objCareDeskdto.CATriage = hdnTriage.Value
                    End If
                Else
                    _objCareDeskdto.TRIAGE_DATE = Nothing
                End If
                ' Attended time and doctor are cleared when the box is unticked or the matching
                ' field is blank, so no earlier attendance carries over.
                If ChkAttendeddate.Checked = True Then
                    If txtAttendeddate.Value <> "" Then
                        _genFun.ConvertToDate(txtAttendeddate.Value, _objCareDeskdto.AttendedDateTime, "dd/MM/yyyy hh:mm:ss tt")
                    Else
                        _objCareDeskdto.AttendedDateTime = Nothing
                    End If
                    If hidattendeddoctor.Value.Trim <> "" Then
                        _objCareDeskdto.AttendedDDocode = hidattendeddoctor.Value.Trim
                    Else
                        _objCareDeskdto.AttendedDDocode = ""
                    End If
                Else
                    _objCareDeskdto.AttendedDateTime = Nothing
                    _objCareDeskdto.AttendedDDocode = ""
                End If
                ' Positions 0 to 4 map to R, L, O, S and D, and 5 clears the type. No selection
                ' leaves RESP_TYPE unchanged.
                If rbtnlRespirationTypes.SelectedValue = "0" Then
                    _objCareDeskdto.RESP_TYPE = "R"
                ElseIf rbtnlRespirationTypes.SelectedValue = "1" Then
                    _objCareDeskdto.RESP_TYPE = "L"
                ElseIf rbtnlRespirationTypes.SelectedValue = "2" Then
                    _objCareDeskdto.RESP_TYPE = "O"
                ElseIf rbtnlRespirationTypes.SelectedValue = "3" Then
                    _objCareDeskdto.RESP_TYPE = "S"
                ElseIf rbtnlRespirationTypes.SelectedValue = "4" Then
                    _objCareDeskdto.RESP_TYPE = "D"
                ElseIf rbtnlRespirationTypes.SelectedValue = "5" Then
                    _objCareDeskdto.RESP_TYPE = ""
                End If
                _objCareDeskdto.RESP_REMARKS = txtRespirationOther.Text.Trim.Replace("'", "''")
                ' A blank PEFR becomes Nothing rather than 0, unlike the count fields above; LMP
                ' weeks further down works the same way.
                _objCareDeskdto.RESP_PEFR = IIf(txtPEFR.Text <> "", txtPEFR.Text.Replace("'", "''"), Nothing)
                _objCareDeskdto.NEURO_ALERT = IIf(chkAlert.Checked = True, "Y", "N")
                _objCareDeskdto.NEURO_PAIN = IIf(chkResponcePain.Checked = True, "Y", "N")
                _objCareDeskdto.NEURO_VOICE = IIf(chkResponseVoice.Checked = True, "Y", "N")
                _objCareDeskdto.NEURO_UNRESPONSE = IIf(chkUnresponsive.Checked = True, "Y", "N")
                _objCareDeskdto.CHANGE_VISION = IIf(chkVision.Checked = True, "Y", "N")
                _objCareDeskdto.CHANGE_HEARING = IIf(chkHearing.Checked = True, "Y", "N")
                _objCareDeskdto.CHANGE_AMBULATION = IIf(chkChangesAmbulation.Checked = True, "Y", "N")
                _objCareDeskdto.CHANGE_SPEAKING = IIf(chkSpeaking.Checked = True, "Y", "N")
                _objCareDeskdto.CHANGE_OTHER = IIf(chkEROther.Checked = True, "Y", "N")
                _objCareDeskdto.CHANGE_REMARKS = txtOtherChanges.Text.Trim.Replace("'", "''")
                _objCareDeskdto.BREATH_NORMAL = IIf(chkNormalBrSound.Checked = True, "Y", "N")
                _objCareDeskdto.BREATH_LEFT = txtLeft.Text.Trim.Replace("'", "''")
                _objCareDeskdto.BREATH_RIGHT = txtRight.Text.Trim.Replace("'", "''")
                _objCareDeskdto.Location = txtLocation.Value.Trim.Replace("'", "''")
                _objCareDeskdto.FILE_REQUEST = IIf(chkfile.Checked = True, "Y", "N")
                _objCareDeskdto.VISIT_HOURS = IIf(chkvisit.Checked = True, "Y", "N")
                ' Val reads the leading number and ignores the rest. For example, 12 gives 12, 12a
                ' gives 12 and blank gives 0.
                _objCareDeskdto.NEURO_GCS = Val(txtGCS.Text)
                _objCareDeskdto.EyeOpening = ddlEyeopening.SelectedValue
                _objCareDeskdto.MotorResponse = ddlMotorResponse.SelectedValue
                _objCareDeskdto.VerbalResponse = ddlVerbalResponse.SelectedValue
                _objCareDeskdto.LMP_OTHER = IIf(chkLMPOther.Checked = True, "Y", "N")
                ' A blank LMP date sets LMP_DATE to Nothing, so an earlier date is not kept.
                If txtLMPDate.Value <> "" Then
                    _genFun.ConvertToDate(txtLMPDate.Value, _objCareDeskdto.LMP_DATE, "dd/MM/yyyy")
                Else
                    _objCareDeskdto.LMP_DATE = Nothing
                End If
                _objCareDeskdto.LMP_WEEKS = IIf(txtPregDays.Text <> "", txtPregDays.Text.Replace("'", "''"), Nothing)
                _objCareDeskdto.LMP_REMARKS = txtLMPOther.Text.Trim.Replace("'", "''")
                ' Dropdown selections are stored as their raw values, with no blank check.
                _objCareDeskdto.NEE_CODE = ddlNeedle.SelectedValue
                _objCareDeskdto.BG_CODE = ddlBGMeter.SelectedValue
                _objCareDeskdto.INJ_CODE = ddlInjDevice.SelectedValue
                _objCareDeskdto.IN_CODE = ddlInfilterate.SelectedValue
                Dim ddlStatus As DropDownList
                ' Growth grid rows are matched to milestones by position, so the row order must be
                ' social smile, teeth, sat, walk, words, sentence, toilet. Rows past the seventh
                ' are ignored, and missing rows leave their fields unchanged.
                For k As Integer = 0 To gvGrwthAndDev.Rows.Count - 1
                    ddlStatus = gvGrwthAndDev.Rows(k).Cells(1).FindControl("ddlStatus")
                    If k = 0 Then
                        _objCareDeskdto.SocialSmile = ddlStatus.SelectedValue
                    ElseIf k = 1 Then
                        _objCareDeskdto.Teeth = ddlStatus.SelectedValue
                    ElseIf k = 2 Then
                        _objCareDeskdto.Sat = ddlStatus.SelectedValue
                    ElseIf k = 3 Then
                        _objCareDeskdto.Walk = ddlStatus.SelectedValue
                    ElseIf k = 4 Then
                        _objCareDeskdto.Words = ddlStatus.SelectedValue
                    ElseIf k = 5 Then
                        _objCareDeskdto.Sentence = ddlStatus.SelectedValue
                    ElseIf k = 6 Then
                        _objCareDeskdto.Toilet = ddlStatus.SelectedValue
                    End If

                Next
                ' This runs after the earlier triage block. When both boxes are ticked and filled,
                ' the CA triage date overwrites the one written above, and both blocks read the
                ' same hdnTriage value.
                If ChkCATriage.Checked = True Then
                    If txtCATriage.Value <> "" And hdnTriage.Value <> "" Then
                        _genFun.ConvertToDate(txtCATriage.Value, _objCareDeskdto.TRIAGE_DATE, "dd/MM/yyyy hh:mm:ss tt")
                        _objCareDeskdto.CATriageExist = True
                        _objCareDeskdto.CATriage = hdnTriage.Value
                    End If
                End If
            End If
        Catch ex As Exception
            ' The log entry records the method name, the message and the raw URL. The exception is
            ' not rethrown, so the caller cannot tell that the fill stopped partway.
            _genFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
End Class
