' Fills the nurse-notes assessment form from one saved assessment row. Kin contact details come
' from a separate business-layer lookup, and a column on the row is the fallback. Each column is
' mapped onto its control: null becomes empty or unchecked, and letter codes are translated into
' list item values. Dependent inputs are enabled or disabled to match their parent box, and jQuery
' startup scripts keep hidden fields and pain sections in step on the client. Every exception is
' caught and logged, so a failure leaves the form filled only up to the step that threw.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data
Imports System.Web.Services
Imports System.Web.Script.Services
Imports System.Web.Script.Serialization
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web

Partial Class CareDesk_NurseNotesGeneral
    Inherits System.Web.UI.Page

#Region "Function"



    ''' <summary>
    ''' Reads only the first row of dtAssessment; an empty table makes Rows(0) throw, which the
    ''' Catch at the end logs. Steps run top to bottom and never roll back, so any failing step
    ''' leaves every later control at its markup or earlier value. Setting SelectedValue on a list
    ''' to a value that is not among its items throws ArgumentOutOfRangeException. So the list
    ''' controls must already be bound, and every code the mapping can produce must exist in them.
    ''' </summary>
    Sub LoadValuestoControls(ByVal dtAssessment As System.Data.DataTable)
        Try
            Dim dr As DataRow = dtAssessment.Rows(0)
            Dim dtKin As DataTable
            ' The kin lookup uses the patient number from the assessment row and the VisitNo
            ' request value. Request's default indexer searches the query string, form, cookies
            ' and server variables in turn, so the value may come from any of them.
            dtKin = _objCaredeskBLL.GetPatientKinDetails(dtAssessment.Rows(0)("PT_NO"), Request("VisitNo"))

            ' Three outcomes are handled. Nothing falls back to the row's own kin contact column.
            ' A table with no rows leaves both kin fields untouched. A first row fills mobile and
            ' name, with DBNull becoming an empty string.
            If Not IsNothing(dtKin) Then
                If dtKin.Rows.Count > 0 Then
                    If Not IsDBNull(dtKin.Rows(0)("ContactNo")) Then
                        txt_KinMobile.Value = dtKin.Rows(0)("ContactNo")
                    Else
                        txt_KinMobile.Value = ""
                    End If
                    If Not IsDBNull(dtKin.Rows(0)("ContactPerson")) Then
                        txt_nextof_kin.Value = dtKin.Rows(0)("ContactPerson")
                    Else
                        txt_nextof_kin.Value = ""
                    End If
                End If
            Else
                ' The fallback has only a contact number, so the next-of-kin name box keeps
                ' whatever value it already had.
                If Not IsDBNull(dtAssessment.Rows(0)("PTC_KINCONTACTNO")) Then
                    txt_KinMobile.Value = dtAssessment.Rows(0)("PTC_KINCONTACTNO")
                Else
                    txt_KinMobile.Value = ""
                End If

            End If

            ' IIf always evaluates both branches. That causes no error here, because reading a
            ' DBNull cell returns DBNull.Value instead of throwing. The Object result is converted
            ' to String when assigned to InnerText.
            txtPastHistory.InnerText = IIf(Not IsDBNull(dr("PastHistory")), dr("PastHistory"), "")
            txtfamilyHistory.InnerText = IIf(Not IsDBNull(dr("nac_famhistory")), dr("nac_famhistory"), "")

            txtNurseNote.InnerText = IIf(Not IsDBNull(dr("NURSE_NOTES")), dr("NURSE_NOTES"), "")
            ' A null NA_CODE is stored as "0" rather than empty, so the hidden field always holds
            ' a value.
            hdnNaCode.Value = IIf(Not IsDBNull(dr("NA_CODE")), dr("NA_CODE"), "0")

            ' The same value is pushed into the hidden input on the client through a jQuery id
            ' selector. This only reaches the field when its rendered client id equals the server
            ' id "hdnNaCode".
            RunScript("$('#hdnNaCode').val('" + hdnNaCode.Value + "');", True)

            ' NA_SLNO follows the same pattern as NA_CODE: "0" when null, then copied to the
            ' client-side field by script.
            hdnNaSlno.Value = IIf(Not IsDBNull(dr("NA_SLNO")), dr("NA_SLNO"), "0")
            RunScript("$('#hdnNaSlno').val('" + hdnNaSlno.Value + "');", True)


            ' Loading a record always sets page mode to 1, both on the server control and through
            ' a client script. It does not depend on any column of the row.
            hdnPageMode.Value = 1
            RunScript("$('#hdnPageMode').val('1');", True)

            txtComplEntry.Value = IIf(Not IsDBNull(dr("NAC_COMPLAINT")), dr("NAC_COMPLAINT"), "")

            ' The arrival letter is translated to the list's item value: N→0, A→1, S→2, W→3, C→4,
            ' O→5. The integer is converted to its string form, e.g. "A" becomes SelectedValue
            ' "1". Only "O" also fills and enables the free-text box. An unrecognised letter
            ' leaves the previous selection in place.
            If Not IsDBNull(dr("MODE_ARRIVAL")) Then
                If dr("MODE_ARRIVAL") = "N" Then
                    btnlArrivalMode.SelectedValue = 0
                ElseIf dr("MODE_ARRIVAL") = "A" Then
                    btnlArrivalMode.SelectedValue = 1
                ElseIf dr("MODE_ARRIVAL") = "S" Then
                    btnlArrivalMode.SelectedValue = 2
                ElseIf dr("MODE_ARRIVAL") = "W" Then
                    btnlArrivalMode.SelectedValue = 3
                ElseIf dr("MODE_ARRIVAL") = "C" Then
                    btnlArrivalMode.SelectedValue = 4
                ElseIf dr("MODE_ARRIVAL") = "O" Then
                    btnlArrivalMode.SelectedValue = 5
                    div_otherMode.Text = IIf(Not IsDBNull(dr("OPC_MODE_ARRIVAL")), dr("OPC_MODE_ARRIVAL"), String.Empty)
                    div_otherMode.Enabled = True
                End If

            End If


            ' ACCOMPANIED codes map as "" → "0", S → "1", R → "2", P → "3", O → "4". An empty
            ' string is a real value here, distinct from null, and selects the first item. Any
            ' other letter changes nothing.
            If Not (IsDBNull(dr("ACCOMPANIED"))) Then
                Dim strAccompaniedStatus As String = dr("ACCOMPANIED")
                Select Case strAccompaniedStatus
                    Case ""
                        btnlAccommBy.SelectedValue = "0"
                    Case "S"
                        btnlAccommBy.SelectedValue = "1"
                    Case "R"
                        btnlAccommBy.SelectedValue = "2"
                    Case "P"
                        btnlAccommBy.SelectedValue = "3"
                    Case "O"
                        btnlAccommBy.SelectedValue = "4" 'ACCOMPANIED otherthan spouse,relative,parent
                        divotheraccom.Text = IIf(Not IsDBNull(dr("OPC_ACCOMPANIED")), dr("OPC_ACCOMPANIED"), String.Empty)
                        divotheraccom.Enabled = True
                End Select
            End If 'ENDOFISDBNULL(ACCOMPANIED)

            ' N selects item 0 and Y selects item 1; null or any other value leaves the list as it
            ' was.
            If Not IsDBNull(dr("NAN_WAITINGINFORMED")) Then
                If dr("NAN_WAITINGINFORMED") = "N" Then
                    rdoWaitInform.SelectedValue = 0
                ElseIf dr("NAN_WAITINGINFORMED") = "Y" Then
                    rdoWaitInform.SelectedValue = 1
                End If

            End If

            ' The waiting time is copied as stored, whatever its format; null clears the box.
            txtWaitingTime.Text = IIf(Not IsDBNull(dr("NAN_WAITINGTIME")), dr("NAN_WAITINGTIME"), String.Empty)

            ' A stored pain score first registers a script that enables the pain inputs on the
            ' client. The later PAIN column step registers its own enable or disable script, so
            ' both steps affect the final state of the pain section.
            If Not IsDBNull(dr("PAIN_SCORE")) Then

                _genFun.RunScript(Me, "$('#div_PainAssess :input').prop('disabled', false);$('#div_painscore :input').prop('disabled', false);", True)
                ' The score is compared as a string. A numeric column value such as 7 converts to
                ' "7" and checks chkpain7. Values outside "0" to "10" check no box. Boxes that are
                ' already checked are never unchecked here.
                Dim strPain As String = dr("PAIN_SCORE")
                Select Case strPain
                    Case "0"
                        chkpain0.Checked = True
                    Case "1"
                        chkpain1.Checked = True
                    Case "2"
                        chkpain2.Checked = True
                    Case "3"
                        chkpain3.Checked = True
                    Case "4"
                        chkpain4.Checked = True
                    Case "5"
                        chkpain5.Checked = True
                    Case "6"
                        chkpain6.Checked = True
                    Case "7"
                        chkpain7.Checked = True
                    Case "8"
                        chkpain8.Checked = True
                    Case "9"
                        chkpain9.Checked = True
                    Case "10"
                        chkpain10.Checked = True
                End Select 'ENDOFSELECTCASE
            End If 'ENDOFISDBNULL(PAIN_SCORE)

            ' When "no psychological problem" is set, client scripts disable and uncheck every
            ' input with class chkGroup, and disable and clear the other-problem text. The
            ' individual boxes below are still set on the server from their own columns.
            If Not IsDBNull(dr("PSYCHO_NONE")) AndAlso dr("PSYCHO_NONE") = "Y" Then
                chkNoProblem.Checked = True
                _genFun.RunScript(Me, "$('input.chkGroup').attr('disabled', true);", True)
                _genFun.RunScript(Me, "$('input.chkGroup').prop('checked', false);", True)
                _genFun.RunScript(Me, "$('#txtPhsycologyOther').prop('disabled', true);", True)
                _genFun.RunScript(Me, "$('#txtPhsycologyOther').val('');", True)
            Else
                chkNoProblem.Checked = False
            End If

            ' All yes/no flags in this method follow one rule: checked only when the column is
            ' exactly "Y", and unchecked when it is null or any other value. Unchecking is
            ' explicit, so a stale checked state from an earlier load does not survive.
            If Not IsDBNull(dr("CHANGE_BEHAVIOUR")) AndAlso dr("CHANGE_BEHAVIOUR") = "Y" Then
                chkChangBehav.Checked = True
            Else
                chkChangBehav.Checked = False
            End If

            If Not IsDBNull(dr("WITHDRAWN")) AndAlso dr("WITHDRAWN") = "Y" Then
                chkWithdwn.Checked = True
            ElseIf Not IsDBNull(dr("WITHDRAWN")) AndAlso dr("WITHDRAWN") = "N" Then
                chkWithdwn.Checked = False
            Else
                chkWithdwn.Checked = False
            End If

            If Not IsDBNull(dr("ANGRY")) AndAlso dr("ANGRY") = "Y" Then
                chkAngry.Checked = True
            Else
                chkAngry.Checked = False
            End If

            If Not IsDBNull(dr("COMBATIVE")) AndAlso dr("COMBATIVE") = "Y" Then
                chkCombative.Checked = True
            Else
                chkCombative.Checked = False
            End If

            If Not IsDBNull(dr("UNCOOP")) AndAlso dr("UNCOOP") = "Y" Then
                chkUnCoop.Checked = True
            Else
                chkUnCoop.Checked = False
            End If

            If Not IsDBNull(dr("AGITATED")) AndAlso dr("AGITATED") = "Y" Then
                chkAgitated.Checked = True
            Else
                chkAgitated.Checked = False
            End If

            If Not IsDBNull(dr("SCHOOL_ANX")) AndAlso dr("SCHOOL_ANX") = "Y" Then
                chkSchoolanx.Checked = True
            Else
                chkSchoolanx.Checked = False
            End If

            If Not IsDBNull(dr("ANX")) AndAlso dr("ANX") = "Y" Then
                chkAnxty.Checked = True
            Else
                chkAnxty.Checked = False
            End If

            If Not IsDBNull(dr("HYPERACTIVE")) AndAlso dr("HYPERACTIVE") = "Y" Then
                chkHyperactive.Checked = True
            Else
                chkHyperactive.Checked = False
            End If

            If Not IsDBNull(dr("NERVOUS")) AndAlso dr("NERVOUS") = "Y" Then
                chkNervousness.Checked = True
            Else
                chkNervousness.Checked = False
            End If

            If Not IsDBNull(dr("DEPRESSION")) AndAlso dr("DEPRESSION") = "Y" Then
                chkDepression.Checked = True
            Else
                chkDepression.Checked = False
            End If

            If Not IsDBNull(dr("COMMUNICATE")) AndAlso dr("COMMUNICATE") = "Y" Then
                chkCommwell.Checked = True
            Else
                chkCommwell.Checked = False
            End If

            If Not IsDBNull(dr("IRRITABLE")) AndAlso dr("IRRITABLE") = "Y" Then
                chkIrritable.Checked = True
            Else
                chkIrritable.Checked = False
            End If

            If Not IsDBNull(dr("CRYING")) AndAlso dr("CRYING") = "Y" Then
                chkCrying2.Checked = True
            Else
                chkCrying2.Checked = False
            End If

            If Not IsDBNull(dr("AGGRESSIVE")) AndAlso dr("AGGRESSIVE") = "Y" Then
                chkAggressive.Checked = True
            Else
                chkAggressive.Checked = False
            End If

            ' The other-problem text box is enabled together with its box. Its text is loaded only
            ' when the box ends up checked; otherwise the box keeps its existing text.
            If Not IsDBNull(dr("OTHER")) AndAlso dr("OTHER") = "Y" Then
                chkother.Checked = True
                txtPhsycologyOther.Enabled = True
            Else
                chkother.Checked = False
                txtPhsycologyOther.Enabled = False
            End If
            If chkother.Checked = True Then
                txtPhsycologyOther.Text = IIf(Not IsDBNull(dr("OPC_PHY_OTHER")), dr("OPC_PHY_OTHER"), "")
            End If


            txtLivingWith.Text = IIf(Not IsDBNull(dr("OPC_LIVING")), dr("OPC_LIVING"), "")
            txtRelationship.Text = IIf(Not IsDBNull(dr("OPC_RELATION")), dr("OPC_RELATION"), "")
            ' The number of people is shown only when it is above zero. Zero, a negative number or
            ' null leaves the box unchanged rather than clearing it. The comparison with 0 is
            ' late-bound, so a non-numeric value would throw and end the load.
            If Not IsDBNull(dr("OPN_NO_PEOPLE")) Then
                If dr("OPN_NO_PEOPLE") > 0 Then
                    txtNoPLW.Text = dr("OPN_NO_PEOPLE")
                End If
            End If

            txtFathersJob.Text = IIf(Not IsDBNull(dr("OPC_FATHER")), dr("OPC_FATHER"), "")

            If Not IsDBNull(dr("INSURANCE")) AndAlso dr("INSURANCE") = "Y" Then
                chkInsurance.Checked = True
            Else
                chkInsurance.Checked = False
            End If


            ' Smoking enables the cigarette count box. The count itself is loaded separately
            ' below, whatever the smoking flag says.
            If Not IsDBNull(dr("SMOKING")) AndAlso dr("SMOKING") = "Y" Then
                chkSmoking.Checked = True
                txtNoCigarette.Enabled = True
            Else
                chkSmoking.Checked = False
                txtNoCigarette.Enabled = False
            End If
            ' A count above zero is shown and anything else clears the box. So a stored count can
            ' appear in a disabled box when the smoking flag is not "Y".
            If Not IsDBNull(dr("NO_SIG")) AndAlso dr("NO_SIG") > 0 Then
                txtNoCigarette.Text = dr("NO_SIG")
            Else
                txtNoCigarette.Text = String.Empty
            End If

            ' Quit enables the quit-when box, and its text is filled from QUIT_WHEN either way.
            If Not IsDBNull(dr("QUIT")) AndAlso dr("QUIT") = "Y" Then
                chkQuit.Checked = True
                txtQWhen.Enabled = True
            Else
                chkQuit.Checked = False
                txtQWhen.Enabled = False
            End If
            txtQWhen.Text = IIf(Not IsDBNull(dr("QUIT_WHEN")), dr("QUIT_WHEN"), "")

            ' Alcohol works like smoking: the flag sets the enabled state, and a drinks-per-day
            ' count above zero is shown independently of it.
            If Not IsDBNull(dr("ALCOHOL")) AndAlso dr("ALCOHOL") = "Y" Then
                chkAlcoholic.Checked = True
                txtAlcoholperday.Enabled = True
            Else
                chkAlcoholic.Checked = False
                txtAlcoholperday.Enabled = False
            End If
            If Not IsDBNull(dr("NO_ALCOHOL")) AndAlso dr("NO_ALCOHOL") > 0 Then
                txtAlcoholperday.Text = dr("NO_ALCOHOL")
            Else
                txtAlcoholperday.Text = String.Empty
            End If


            ' The alcohol-stopped flag enables its when-box, which is then filled from
            ' ALCOHOLQUIT_WHEN regardless.
            If Not IsDBNull(dr("ALCOHOLQUIT")) AndAlso dr("ALCOHOLQUIT") = "Y" Then
                chkStopped.Checked = True
                txtAlcoholStop.Enabled = True
            Else
                chkStopped.Checked = False
                txtAlcoholStop.Enabled = False
            End If
            txtAlcoholStop.Text = IIf(Not IsDBNull(dr("ALCOHOLQUIT_WHEN")), dr("ALCOHOLQUIT_WHEN"), "")

            ' JOB maps Y → "0" and N → "1". Any other non-null value, including an empty string,
            ' selects "2". Null leaves the list unchanged.
            If Not IsDBNull(dr("JOB")) Then
                If dr("JOB") = "Y" Then
                    btnlJob.SelectedValue = "0"
                ElseIf dr("JOB") = "N" Then
                    btnlJob.SelectedValue = "1"
                Else
                    btnlJob.SelectedValue = "2"
                End If
            End If

            ' Presence of pain is the final say on the pain section's client-side state. Y selects
            ' "0" and enables the pain inputs. N selects "1", any other value selects "2", and
            ' both disable them. A null column also disables them without selecting anything.
            If Not IsDBNull(dr("PAIN")) Then
                If dr("PAIN") = "Y" Then
                    rbtnlPresenceofPain.SelectedValue = "0"
                    _genFun.RunScript(Me, "$('#div_PainAssess :input').prop('disabled', false);$('#div_painscore :input').prop('disabled', false);", True)
                ElseIf dr("PAIN") = "N" Then
                    rbtnlPresenceofPain.SelectedValue = "1"
                    _genFun.RunScript(Me, "$('#div_PainAssess :input').prop('disabled', true);$('#div_painscore :input').prop('disabled', true);", False)
                Else
                    rbtnlPresenceofPain.SelectedValue = "2"
                    _genFun.RunScript(Me, "$('#div_PainAssess :input').prop('disabled', true);$('#div_painscore :input').prop('disabled', true);", True)
                End If
            Else
                _genFun.RunScript(Me, "$('#div_PainAssess :input').prop('disabled', true);$('#div_painscore :input').prop('disabled', true);", True)
            End If


            ' Food type stores V and N as the item values directly. Any other non-null value
            ' selects item "2".
            If Not IsDBNull(dr("NAC_VEGNONVEG")) Then
                If dr("NAC_VEGNONVEG") = "V" Then
                    rbtnlFoodType.SelectedValue = "V"
                ElseIf dr("NAC_VEGNONVEG") = "N" Then
                    rbtnlFoodType.SelectedValue = "N"
                Else
                    rbtnlFoodType.SelectedValue = "2"
                End If

            End If


            If Not IsDBNull(dr("EDUCATION")) AndAlso dr("EDUCATION") = "Y" Then
                ChkEducation.Checked = True
            Else
                ChkEducation.Checked = False
            End If

            If Not IsDBNull(dr("NORMAL_DIET")) AndAlso dr("NORMAL_DIET") = "Y" Then
                chkNormaldiet.Checked = True
            Else
                chkNormaldiet.Checked = False
            End If

            ' Only the "Y" branch touches the special-diet text box's Enabled state; otherwise it
            ' keeps its current setting. The diet text is loaded in both cases.
            If Not IsDBNull(dr("SPECIAL_DIET")) AndAlso dr("SPECIAL_DIET") = "Y" Then
                chkSpecDiet.Checked = True
                txtspecdiet.Enabled = True
            Else
                chkSpecDiet.Checked = False
            End If
            txtspecdiet.Text = IIf(Not IsDBNull(dr("OPC_SPECIAL_DIET")), dr("OPC_SPECIAL_DIET"), "")

            If Not IsDBNull(dr("BMI_RANGE")) AndAlso dr("BMI_RANGE") = "Y" Then
                chkBMI.Checked = True
            Else
                chkBMI.Checked = False
            End If


            ' Breast-feeding enables its frequency and duration boxes and the solids box.
            ' chkSolids is an HTML control, so it uses Disabled rather than Enabled and the logic
            ' is inverted.
            If Not IsDBNull(dr("BREAST_FEED")) AndAlso dr("BREAST_FEED") = "Y" Then
                chkBrFeeding.Checked = True
                txtfrequency.Enabled = True
                txtDuration.Enabled = True
                chkSolids.Disabled = False
            Else
                chkBrFeeding.Checked = False
                txtfrequency.Enabled = False
                txtDuration.Enabled = False
                chkSolids.Disabled = True
            End If

            ' Frequency and duration are loaded even when breast-feeding is not set, so they can
            ' show in disabled boxes.
            txtfrequency.Text = IIf(Not IsDBNull(dr("BREAST_FREQ")), dr("BREAST_FREQ"), "")
            txtDuration.Text = IIf(Not IsDBNull(dr("BREAST_DURATION")), dr("BREAST_DURATION"), "")

            ' The solids flag is applied after the enable step, so the box can be checked while
            ' disabled.
            If Not IsDBNull(dr("BREAST_SOLIDS")) AndAlso dr("BREAST_SOLIDS") = "Y" Then
                chkSolids.Checked = True
            Else
                chkSolids.Checked = False
            End If

            ' Bottle feeding enables its frequency, formula and amount boxes. The three values are
            ' then loaded from their columns regardless of the flag.
            If Not IsDBNull(dr("BOTTLE_FORMULA")) AndAlso dr("BOTTLE_FORMULA") = "Y" Then
                chkBottlefeed.Checked = True
                txtBottleFrequency.Enabled = True
                txtformula.Enabled = True
                txtAmount.Enabled = True
            Else
                chkBottlefeed.Checked = False
                txtBottleFrequency.Enabled = False
                txtformula.Enabled = False
                txtAmount.Enabled = False
            End If
            txtBottleFrequency.Text = IIf(Not IsDBNull(dr("BOTTLE_FRQ")), dr("BOTTLE_FRQ"), "")
            txtAmount.Text = IIf(Not IsDBNull(dr("BOTTLE_AMOUNT")), dr("BOTTLE_AMOUNT"), "")
            txtformula.Text = IIf(Not IsDBNull(dr("BOTTLE_TYPE")), dr("BOTTLE_TYPE"), "")

            ' Tube feeding follows the bottle-feeding pattern with its own three boxes. The
            ' frequency value is read from the column TUVE_FREQ.
            If Not IsDBNull(dr("TUBE_FEED")) AndAlso dr("TUBE_FEED") = "Y" Then
                chktubefeed.Checked = True
                txtTubeFrequency.Enabled = True
                txtAmount1.Enabled = True
                txtformulatype.Enabled = True
            Else
                chktubefeed.Checked = False
                txtTubeFrequency.Enabled = False
                txtAmount1.Enabled = False
                txtformulatype.Enabled = False
            End If

            txtTubeFrequency.Text = IIf(Not IsDBNull(dr("TUVE_FREQ")), dr("TUVE_FREQ"), "")
            txtAmount1.Text = IIf(Not IsDBNull(dr("TUBE_AMOUNT")), dr("TUBE_AMOUNT"), "")
            txtformulatype.Text = IIf(Not IsDBNull(dr("TUBE_FORMULA")), dr("TUBE_FORMULA"), "")

            ' The self-care flag governs only whether the supervision box can be used. Supervision
            ' is checked or unchecked from its own column below, independently of self-care.
            If Not IsDBNull(dr("SELF_CARE")) AndAlso dr("SELF_CARE") = "Y" Then
                chkSelfCaring.Checked = True
                chkSupervision.Disabled = False
            Else
                chkSelfCaring.Checked = False
                chkSupervision.Disabled = True
            End If

            ' Supervision in turn enables the feeding, hygiene, toileting and ambulation boxes.
            ' Their checked states are set afterwards from their own columns, so a box may be
            ' checked but disabled.
            If Not IsDBNull(dr("SUPERVISION")) AndAlso dr("SUPERVISION") = "Y" Then
                chkSupervision.Checked = True
                chkfeeding.Disabled = False
                chkHygiene.Disabled = False
                chkToiletering.Disabled = False
                chkAmbulation.Disabled = False

            Else
                chkSupervision.Checked = False
                chkfeeding.Disabled = True
                chkHygiene.Disabled = True
                chkToiletering.Disabled = True
                chkAmbulation.Disabled = True


            End If

            If Not IsDBNull(dr("FEEDING")) AndAlso dr("FEEDING") = "Y" Then
                chkfeeding.Checked = True
            Else
                chkfeeding.Checked = False
            End If

            If Not IsDBNull(dr("TOILRTING")) AndAlso dr("TOILRTING") = "Y" Then
                chkToiletering.Checked = True
            Else
                chkToiletering.Checked = False
            End If


            If Not IsDBNull(dr("HYGIENE")) AndAlso dr("HYGIENE") = "Y" Then
                chkHygiene.Checked = True
            Else
                chkHygiene.Checked = False
            End If


            If Not IsDBNull(dr("AMBUTATION")) AndAlso dr("AMBUTATION") = "Y" Then
                chkAmbulation.Checked = True
            Else
                chkAmbulation.Checked = False
            End If

            ' The musculoskeletal flag enables the deformities, amputee, contractures and
            ' bedridden boxes. Each of them is then checked from its own column.
            If Not IsDBNull(dr("MUSCULO")) AndAlso dr("MUSCULO") = "Y" Then
                chkMusculo.Checked = True
                chkDeformities.Disabled = False
                chkAmputee.Disabled = False
                chkContractures.Disabled = False
                chkBedridden.Disabled = False

            Else
                chkMusculo.Checked = False
                chkDeformities.Disabled = True
                chkAmputee.Disabled = True
                chkContractures.Disabled = True
                chkBedridden.Disabled = True

            End If

            If Not IsDBNull(dr("DEFORMITIES")) AndAlso dr("DEFORMITIES") = "Y" Then
                chkDeformities.Checked = True
            Else
                chkDeformities.Checked = False
            End If


            If Not IsDBNull(dr("AMBUTATION")) AndAlso dr("AMBUTATION") = "Y" Then
                chkAmbulation.Checked = True
            Else
                chkAmbulation.Checked = False
            End If


            If Not IsDBNull(dr("AMPUTEE")) AndAlso dr("AMPUTEE") = "Y" Then
                chkAmputee.Checked = True
            Else
                chkAmputee.Checked = False
            End If


            If Not IsDBNull(dr("CONTRACTA")) AndAlso dr("CONTRACTA") = "Y" Then
                chkContractures.Checked = True
            Else
                chkContractures.Checked = False
            End If


            If Not IsDBNull(dr("BEDRIDDEN")) AndAlso dr("BEDRIDDEN") = "Y" Then
                chkBedridden.Checked = True
            Else
                chkBedridden.Checked = False
            End If

            ' The assistive-device flag and the "none" flag are set independently; both can end up
            ' checked if both columns hold "Y".
            If Not IsDBNull(dr("ASSIST_USE")) AndAlso dr("ASSIST_USE") = "Y" Then
                chkassiDevice.Checked = True
            Else
                chkassiDevice.Checked = False
            End If

            If Not IsDBNull(dr("ASSIST_NONE")) AndAlso dr("ASSIST_NONE") = "Y" Then
                chkNone.Checked = True
            Else
                chkNone.Checked = False
            End If

            ' Nutrition screening enables its specify box, and the specify text is loaded
            ' regardless of the flag.
            If Not IsDBNull(dr("NUTRI_SCREEN")) AndAlso dr("NUTRI_SCREEN") = "Y" Then
                chkNutrifeeding.Checked = True
                txtNutritinalfeed.Enabled = True
            Else
                chkNutrifeeding.Checked = False
                txtNutritinalfeed.Enabled = False
            End If
            txtNutritinalfeed.Text = IIf(Not IsDBNull(dr("NUTRI_SPECIFY")), dr("NUTRI_SPECIFY"), "")

            ' Functional screening follows the same pattern as nutrition screening, using its own
            ' specify column.
            If Not IsDBNull(dr("FUNCT_SCREEN")) AndAlso dr("FUNCT_SCREEN") = "Y" Then
                chkfunctionalstat.Checked = True
                txtfuncStatus.Enabled = True
            Else
                chkfunctionalstat.Checked = False
                txtfuncStatus.Enabled = False
            End If
            txtfuncStatus.Text = IIf(Not IsDBNull(dr("FUNCT_SPECIFY")), dr("FUNCT_SPECIFY"), "")

            txtMedDetails.InnerText = IIf(Not IsDBNull(dr("MEDICATION")), dr("MEDICATION"), "")

            txtPastMedDetails.InnerText = IIf(Not IsDBNull(dr("NAC_PASTMEDICATION")), dr("NAC_PASTMEDICATION"), "")

            ' Immunisation status maps Y → "0", N → "1", U → "2". Any other non-null value selects
            ' "3", and null leaves the list unchanged.
            If Not IsDBNull(dr("IMMUN_UPTODATE")) Then
                If dr("IMMUN_UPTODATE") = "Y" Then
                    isImmunistionUptoDate.SelectedValue = "0"

                ElseIf dr("IMMUN_UPTODATE") = "N" Then
                    isImmunistionUptoDate.SelectedValue = "1"
                ElseIf dr("IMMUN_UPTODATE") = "U" Then
                    isImmunistionUptoDate.SelectedValue = "2"
                Else
                    isImmunistionUptoDate.SelectedValue = "3"
                End If
            End If

            ' Tetanus Y selects "0" and enables the date picker. N selects "1" and any other value
            ' selects "2"; both disable the picker.
            If Not IsDBNull(dr("TETANUS")) Then
                If dr("TETANUS") = "Y" Then
                    rbtnltetanusdate.SelectedValue = "0"
                    dpTetDate.Disabled = False
                ElseIf dr("TETANUS") = "N" Then
                    rbtnltetanusdate.SelectedValue = "1"
                    dpTetDate.Disabled = True
                Else
                    rbtnltetanusdate.SelectedValue = "2"
                    dpTetDate.Disabled = True
                End If
            End If

            ' The tetanus date is formatted with the day/month/year pattern even when the picker
            ' was disabled above. A null date leaves the picker's current value.
            If Not IsDBNull(dr("TETANUS_DATE")) Then
                dpTetDate.Value = _genFun.GetDateString(dr("TETANUS_DATE"), "dd/MM/yyyy")
            End If

            If Not IsDBNull(dr("VIAGRA")) AndAlso dr("VIAGRA") = "Y" Then
                chkViagraUse.Checked = True
            Else
                chkViagraUse.Checked = False
            End If

            ' A stored triage timestamp fills both triage date boxes with the same value. The
            ' format is a 12-hour clock with seconds and an AM/PM marker, because the pattern uses
            ' hh with tt. Without a timestamp, both boxes are disabled and both check boxes
            ' cleared, but the old date text is not removed.
            If Not IsDBNull(dr("TRIAGE_DATE")) Then
                chkTriage.Checked = True
                ChkCATriage.Checked = True
                txtTriageDate.Disabled = False
                txtCATriage.Disabled = False

                txtTriageDate.Value = _genFun.GetDateString(dr("TRIAGE_DATE"), "dd/MM/yyyy hh:mm:ss tt")
                txtCATriage.Value = _genFun.GetDateString(dr("TRIAGE_DATE"), "dd/MM/yyyy hh:mm:ss tt")
            Else
                txtTriageDate.Disabled = True
                txtCATriage.Disabled = True
                chkTriage.Checked = False
                ChkCATriage.Checked = False
            End If

            ' An attend timestamp enables the doctor and date boxes and fills the date. The doctor
            ' is then resolved from the stored doctor code. Without a timestamp, both boxes are
            ' disabled and the doctor name and hidden code are cleared.
            If Not IsDBNull(dr("NAD_AttendDateTime")) Then

                Dim objNewRegBll As New CANewRegistrationBLL
                Dim dt As DataTable
                txtAttendeddoctor.Disabled = False
                txtAttendeddate.Disabled = False

                txtAttendeddate.Value = _genFun.GetDateString(dr("NAD_AttendDateTime"), "dd/MM/yyyy hh:mm:ss tt")

                ' The attended box is checked only when formatting produced a non-empty string.
                If txtAttendeddate.Value <> "" Then
                    ChkAttendeddate.Checked = True
                Else
                    ChkAttendeddate.Checked = False
                End If

                If Not IsDBNull(dr("NAC_AttendDocode")) Then

                    ' The full doctor list is fetched and then filtered on DO_CODE. If no doctor
                    ' has the stored code any more, the doctor fields are left empty.
                    dt = objNewRegBll.GetDoctors("", "CA")
                    ' The stored code is placed inside a DataTable.Select filter on DO_CODE. A
                    ' code that matches no row yields an empty array.
                    Dim doctors As DataRow() = dt.Select("DO_CODE='" & dr("NAC_AttendDocode") & "'")
                    ' AndAlso makes sure the first match is read only when at least one exists. A
                    ' match whose doctor name is empty is treated like no match.
                    If doctors.Length > 0 AndAlso doctors(0)("DOC_NAME") <> "" Then
                        txtAttendeddoctor.Value = doctors(0)("DOC_NAME")
                        ' The hidden field takes the code from the matching doctor row, so it
                        ' holds the same value the filter matched on.
                        hidattendeddoctor.Value = doctors(0)("DO_CODE")
                    Else
                        txtAttendeddoctor.Value = String.Empty
                        hidattendeddoctor.Value = String.Empty
                    End If
                Else
                    txtAttendeddoctor.Value = String.Empty
                    hidattendeddoctor.Value = String.Empty
                End If

            Else
                txtAttendeddate.Disabled = True
                txtAttendeddoctor.Disabled = True
                txtAttendeddoctor.Value = String.Empty
                ChkAttendeddate.Checked = False
                hidattendeddoctor.Value = String.Empty
            End If

            ' The triage outcome is applied only while its section is visible. I, O, W, D and E
            ' each check one radio button. They also set the checked attribute through a client
            ' script and store the letter in hdnTriage. Any other letter leaves all three
            ' untouched.
            If Not IsDBNull(dr("TRIAGE")) Then
                If divtriage.Visible Then
                    If dr("TRIAGE").ToString() = "I" Then
                        RunScript("$('#OPtImedte').attr('checked', 'checked');", True)
                        OPtImedte.Checked = True
                        hdnTriage.Value = "I"
                    ElseIf dr("TRIAGE").ToString() = "O" Then
                        RunScript("$('#OPtObser').attr('checked', 'checked');", True)
                        OPtObser.Checked = True
                        hdnTriage.Value = "O"
                    ElseIf dr("TRIAGE").ToString() = "W" Then
                        RunScript("$('#OPtWait').attr('checked', 'checked');", True)
                        OPtWait.Checked = True
                        hdnTriage.Value = "W"
                    ElseIf dr("TRIAGE").ToString() = "D" Then
                        RunScript("$('#OPtDismis').attr('checked', 'checked');", True)
                        OPtDismis.Checked = True
                        hdnTriage.Value = "D"
                    ElseIf dr("TRIAGE").ToString() = "E" Then
                        RunScript("$('#OPtExptnt').attr('checked', 'checked');", True)
                        OPtExptnt.Checked = True
                        hdnTriage.Value = "E"
                    End If
                End If
            End If

            ' The normal-breath-sound flag is independent of the left and right breath values
            ' loaded below.
            If Not IsDBNull(dr("BREATH_NORMAL")) AndAlso dr("BREATH_NORMAL") = "Y" Then
                chkNormalBrSound.Checked = True
            Else
                chkNormalBrSound.Checked = False
            End If

            If Not IsDBNull(dr("FILE_REQUEST")) AndAlso dr("FILE_REQUEST") = "Y" Then
                chkfile.Checked = True

            Else
                chkfile.Checked = False
            End If


            ' This visit flag uses the same exact-"Y" rule as the other check boxes.
            If Not IsDBNull(dr("NAC_VisitWithIn42TO75")) AndAlso dr("NAC_VisitWithIn42TO75") = "Y" Then
                chkvisit.Checked = True

            Else
                chkvisit.Checked = False
            End If

            ' The location is copied as stored, with null becoming an empty string.
            txtLocation.Value = IIf(Not IsDBNull(dr("NAC_LOCATION")), dr("NAC_LOCATION"), "")

            txtLeft.Text = IIf(Not IsDBNull(dr("BREATH_LEFT")), dr("BREATH_LEFT"), "")
            txtRight.Text = IIf(Not IsDBNull(dr("BREATH_RIGHT")), dr("BREATH_RIGHT"), "")

            ' Respiration type maps R → "0", L → "1", O → "2", S → "3", D → "4", and "" → "5".
            ' Only O enables the remarks box and loads RESP_REMARKS. Other letters leave the
            ' selection unchanged.
            If Not IsDBNull(dr("RESP_TYPE")) Then
                If dr("RESP_TYPE") = "R" Then
                    rbtnlRespirationTypes.SelectedValue = "0"
                ElseIf dr("RESP_TYPE") = "L" Then
                    rbtnlRespirationTypes.SelectedValue = "1"
                ElseIf dr("RESP_TYPE") = "O" Then
                    rbtnlRespirationTypes.SelectedValue = "2"
                    txtRespirationOther.Enabled = True
                    txtRespirationOther.Text = IIf(Not IsDBNull(dr("RESP_REMARKS")), dr("RESP_REMARKS"), "")
                ElseIf dr("RESP_TYPE") = "S" Then
                    rbtnlRespirationTypes.SelectedValue = "3"
                ElseIf dr("RESP_TYPE") = "D" Then
                    rbtnlRespirationTypes.SelectedValue = "4"
                ElseIf dr("RESP_TYPE") = "" Then
                    rbtnlRespirationTypes.SelectedValue = "5"
                End If
            End If

            ' The PEFR and LMP weeks values are copied as stored, with null becoming empty.
            txtPEFR.Text = IIf(Not IsDBNull(dr("RESP_PEFR")), dr("RESP_PEFR"), "")
            txtPregDays.Text = IIf(Not IsDBNull(dr("LMP_WEEKS")), dr("LMP_WEEKS"), "")

            ' A stored LMP date checks its box, enables the date field and fills it. Without one,
            ' the field is disabled but its previous text stays.
            If Not IsDBNull(dr("LMP_DATE")) Then
                chkLMPDate.Checked = True
                txtLMPDate.Disabled = False
                txtLMPDate.Value = _genFun.GetDateString(dr("LMP_DATE"), "dd/MM/yyyy")
            Else
                chkLMPDate.Checked = False
                txtLMPDate.Disabled = True
            End If

            ' The LMP remarks are loaded before the LMP-other flag decides whether the box can be
            ' edited.
            txtLMPOther.Text = IIf(Not IsDBNull(dr("LMP_REMARKS")), dr("LMP_REMARKS"), "")

            If Not IsDBNull(dr("LMP_OTHER")) AndAlso dr("LMP_OTHER") = "Y" Then
                chkLMPOther.Checked = True
                txtLMPOther.Enabled = True
            Else
                chkLMPOther.Checked = False
                txtLMPOther.Enabled = False
            End If

            ' The four responsiveness boxes are set independently, so more than one can be checked
            ' at once.
            If Not IsDBNull(dr("NEURO_ALERT")) AndAlso dr("NEURO_ALERT") = "Y" Then
                chkAlert.Checked = True
            Else
                chkAlert.Checked = False
            End If

            If Not IsDBNull(dr("NEURO_PAIN")) AndAlso dr("NEURO_PAIN") = "Y" Then
                chkResponcePain.Checked = True
            Else
                chkResponcePain.Checked = False
            End If

            If Not IsDBNull(dr("NEURO_VOICE")) AndAlso dr("NEURO_VOICE") = "Y" Then
                chkResponseVoice.Checked = True
            Else
                chkResponseVoice.Checked = False
            End If

            If Not IsDBNull(dr("NEURO_UNRESPONSE")) AndAlso dr("NEURO_UNRESPONSE") = "Y" Then
                chkUnresponsive.Checked = True
            Else
                chkUnresponsive.Checked = False
            End If

            ' The GCS value is shown as stored; it is not derived from the eye, motor and verbal
            ' lists set at the end.
            txtGCS.Text = IIf(Not IsDBNull(dr("NEURO_GCS")), dr("NEURO_GCS"), "")

            If Not IsDBNull(dr("CHANGE_VISION")) AndAlso dr("CHANGE_VISION") = "Y" Then
                chkVision.Checked = True
            Else
                chkVision.Checked = False
            End If

            If Not IsDBNull(dr("CHANGE_HEARING")) AndAlso dr("CHANGE_HEARING") = "Y" Then
                chkHearing.Checked = True
            Else
                chkHearing.Checked = False
            End If

            If Not IsDBNull(dr("CHANGE_SPEAKING")) AndAlso dr("CHANGE_SPEAKING") = "Y" Then
                chkSpeaking.Checked = True
            Else
                chkSpeaking.Checked = False
            End If

            If Not IsDBNull(dr("CHANGE_AMBULATION")) AndAlso dr("CHANGE_AMBULATION") = "Y" Then
                chkChangesAmbulation.Checked = True
            Else
                chkChangesAmbulation.Checked = False
            End If

            ' The other-changes flag enables its remarks box. The remarks are loaded regardless of
            ' the flag.
            If Not IsDBNull(dr("CHANGE_OTHER")) AndAlso dr("CHANGE_OTHER") = "Y" Then
                chkEROther.Checked = True
                txtOtherChanges.Enabled = True
            Else
                chkEROther.Checked = False
                txtOtherChanges.Enabled = False
            End If

            txtOtherChanges.Text = IIf(Not IsDBNull(dr("CHANGE_REMARKS")), dr("CHANGE_REMARKS"), "")

            ' Exactly the first seven rows of the growth-and-development grid are read. Row 0 maps
            ' to SOCIAL_SMILE, 1 to TEETH, 2 to SAT, 3 to WALK, 4 to WORDS, 5 to SENTENCE and 6 to
            ' TOILET. A grid with fewer rows makes Rows(i) throw, which ends the load.
            For i As Integer = 0 To 6
                ' Each row's status dropdown is found by id in the second cell. If it is not
                ' there, CType yields Nothing and the assignment below throws.
                Dim ddlStatus As DropDownList = CType(gvGrwthAndDev.Rows(i).Cells(1).FindControl("ddlStatus"), DropDownList)

                If i = 0 AndAlso Not IsDBNull(dr("SOCIAL_SMILE")) Then
                    If dr("SOCIAL_SMILE") = "1" Then
                        ddlStatus.SelectedValue = 1
                    ElseIf dr("SOCIAL_SMILE") = "2" Then
                        ddlStatus.SelectedValue = 2
                    ElseIf dr("SOCIAL_SMILE") = "3" Then
                        ddlStatus.SelectedValue = 3
                    Else
                        ddlStatus.SelectedValue = Nothing
                    End If

                End If


                ' For each milestone, "1", "2" and "3" select the matching item. Any other
                ' non-null value passes Nothing to SelectedValue, and a null column leaves the
                ' dropdown as it was.
                If i = 0 Then
                    If Not IsDBNull(dr("SOCIAL_SMILE")) Then

                        If dr("SOCIAL_SMILE") = "1" Then
                            ddlStatus.SelectedValue = 1
                        ElseIf dr("SOCIAL_SMILE") = "2" Then
                            ddlStatus.SelectedValue = 2
                        ElseIf dr("SOCIAL_SMILE") = "3" Then
                            ddlStatus.SelectedValue = 3
                        Else
                            ddlStatus.SelectedValue = Nothing
                        End If

                    End If

                ElseIf i = 1 Then
                    If Not IsDBNull(dr("TEETH")) Then

                        If dr("TEETH") = "1" Then
                            ddlStatus.SelectedValue = 1
                        ElseIf dr("TEETH") = "2" Then
                            ddlStatus.SelectedValue = 2
                        ElseIf dr("TEETH") = "3" Then
                            ddlStatus.SelectedValue = 3

                        Else
                            ddlStatus.SelectedValue = Nothing
                        End If

                    End If

                ElseIf i = 2 Then
                    If Not IsDBNull(dr("SAT")) Then

                        If dr("SAT") = "1" Then
                            ddlStatus.SelectedValue = 1
                        ElseIf dr("SAT") = "2" Then
                            ddlStatus.SelectedValue = 2
                        ElseIf dr("SAT") = "3" Then
                            ddlStatus.SelectedValue = 3
                        Else
                            ddlStatus.SelectedValue = Nothing
                        End If

                    End If

                ElseIf i = 3 Then
                    If Not IsDBNull(dr("WALK")) Then

                        If dr("WALK") = "1" Then
                            ddlStatus.SelectedValue = 1
                        ElseIf dr("WALK") = "2" Then
                            ddlStatus.SelectedValue = 2
                        ElseIf dr("WALK") = "3" Then
                            ddlStatus.SelectedValue = 3
                        Else
                            ddlStatus.SelectedValue = Nothing
                        End If

                    End If

                ElseIf i = 4 Then
                    If Not IsDBNull(dr("WORDS")) Then

                        If dr("WORDS") = "1" Then
                            ddlStatus.SelectedValue = 1
                        ElseIf dr("WORDS") = "2" Then
                            ddlStatus.SelectedValue = 2
                        ElseIf dr("WORDS") = "3" Then
                            ddlStatus.SelectedValue = 3
                        Else
                            ddlStatus.SelectedValue = Nothing
                        End If

                    End If

                ElseIf i = 5 Then
                    If Not IsDBNull(dr("SENTENCE")) Then

                        If dr("SENTENCE") = "1" Then
                            ddlStatus.SelectedValue = 1
                        ElseIf dr("SENTENCE") = "2" Then
                            ddlStatus.SelectedValue = 2
                        ElseIf dr("SENTENCE") = "3" Then
                            ddlStatus.SelectedValue = 3
                        Else
                            ddlStatus.SelectedValue = Nothing
                        End If

                    End If

                ElseIf i = 6 Then
                    If Not IsDBNull(dr("TOILET")) Then

                        If dr("TOILET") = "1" Then
                            ddlStatus.SelectedValue = 1
                        ElseIf dr("TOILET") = "2" Then
                            ddlStatus.SelectedValue = 2
                        ElseIf dr("TOILET") = "3" Then
                            ddlStatus.SelectedValue = 3
                        Else
                            ddlStatus.SelectedValue = Nothing
                        End If

                    End If
                End If
            Next

            ' The meter, injection device, needle and infiltrate codes are assigned directly as
            ' item values. Each code must exist in its bound dropdown, or the assignment throws
            ' and the remaining lists stay unset.
            If Not IsDBNull(dr("BG_CODE")) Then
                ddlBGMeter.SelectedValue = dr("BG_CODE")
            End If

            If Not IsDBNull(dr("INJ_CODE")) Then
                ddlInjDevice.SelectedValue = dr("INJ_CODE")
            End If

            If Not IsDBNull(dr("NEE_CODE")) Then
                ddlNeedle.SelectedValue = dr("NEE_CODE")
            End If


            If Not IsDBNull(dr("in_code")) Then
                ddlInfilterate.SelectedValue = dr("in_code")
            End If

            ' The eye-opening, motor and verbal response lists take the stored values directly as
            ' item values, under the same rule as the codes above.
            If Not IsDBNull(dr("NAN_EyeOpening")) Then
                ddlEyeopening.SelectedValue = dr("NAN_EyeOpening")
            End If

            If Not IsDBNull(dr("NAN_MotorResponse")) Then
                ddlMotorResponse.SelectedValue = dr("NAN_MotorResponse")
            End If

            If Not IsDBNull(dr("NAN_VerbalResponse")) Then
                ddlVerbalResponse.SelectedValue = dr("NAN_VerbalResponse")
            End If

        Catch ex As Exception
            ' Every exception raised in the method ends up here. It is logged with the method
            ' name, message and raw request URL and not rethrown, so the caller cannot tell that
            ' loading stopped early.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub


#End Region

End Class
