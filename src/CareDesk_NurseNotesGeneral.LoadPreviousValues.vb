' Fills the nurse-notes page's server controls from a single earlier assessment record, so a nurse
' sees and can edit what was recorded before. LoadPreviousValuestoControls reads the first row of
' the table it is given and fetches kin contact details from _objCaredeskBLL for that patient and
' the visit number in the query string. Each column then drives a control's value and, for many
' checkboxes, whether the linked detail fields are enabled. Hidden key fields are also pushed to
' the browser through queued scripts. Any exception is logged and swallowed, so controls set
' before the failure keep their new values and later ones keep their earlier ones.
Imports System.Data
Imports System.Web.Services
Imports System.IO
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.Script.Serialization
Imports DatamateFx40.Mediware.CAS.DBManager

Partial Public Class CareDesk_NurseNotesGeneral
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Only row 0 of dtAssessment is used, and extra rows are ignored. An empty table makes Rows(0)
    ''' throw before any control changes, and the catch at the end logs it. Most checkbox columns
    ''' are read as "Y" for checked. DBNull, "N" or any other value leaves the box unchecked, so a
    ''' record with nulls always shows as unticked rather than keeping the control's earlier state.
    ''' </summary>
    Public Sub LoadPreviousValuestoControls(dtAssessment As DataTable)
        Try
            Dim dr As DataRow = dtAssessment.Rows(0)
            Dim _dtKin As DataTable
            ' Kin details are looked up by the assessment's PT_NO and the VisitNo request
            ' parameter, so the kin shown belong to the current visit, not to the stored
            ' assessment row.
            _dtKin = _objCaredeskBLL.GetPatientKinDetails(dtAssessment.Rows(0)("PT_NO"), Request("VisitNo"))
            ' A Nothing result falls back to the assessment's own PTC_KINCONTACTNO, and that
            ' fallback fills only the mobile number, never the kin name. A non-Nothing table with
            ' zero rows sets neither field, so both keep whatever they held before.
            If Not IsNothing(_dtKin) Then
                If _dtKin.Rows.Count > 0 Then
                    If Not IsDBNull(_dtKin.Rows(0)("ContactNo")) Then
                        txt_KinMobile.Value = _dtKin.Rows(0)("ContactNo")
                    Else
                        txt_KinMobile.Value = ""
                    End If
                    If Not IsDBNull(_dtKin.Rows(0)("ContactPerson")) Then
                        txt_nextof_kin.Value = _dtKin.Rows(0)("ContactPerson")
                    Else
                        txt_nextof_kin.Value = ""
                    End If
                End If
            Else
                If Not IsDBNull(dtAssessment.Rows(0)("PTC_KINCONTACTNO")) Then
                    txt_KinMobile.Value = dtAssessment.Rows(0)("PTC_KINCONTACTNO")
                Else
                    txt_KinMobile.Value = ""
                End If
            End If

            ' IIf evaluates both branches before choosing, which works here because reading a
            ' DBNull column does not throw. A column missing from the table would throw in either
            ' case.
            txtPastHistory.InnerText = IIf(Not IsDBNull(dr("PastHistory")), dr("PastHistory"), "")
            txtfamilyHistory.InnerText = IIf(Not IsDBNull(dr("nac_famhistory")), dr("nac_famhistory"), "")
            ' NA_CODE and NA_SLNO default to "0" when null. Each value is set on the server
            ' control and then repeated in a client script, so page script that reads the hidden
            ' fields by id sees the same value.
            hdnNaCode.Value = IIf(Not IsDBNull(dr("NA_CODE")), dr("NA_CODE"), "0")
            RunScript("$('#hdnNaCode').val('" & hdnNaCode.Value & "');", True)
            hdnNaSlno.Value = IIf(Not IsDBNull(dr("NA_SLNO")), dr("NA_SLNO"), "0")
            RunScript("$('#hdnNaSlno').val('" & hdnNaSlno.Value & "');", True)
            ' Page mode is forced to 0 on both server and client every time previous values are
            ' loaded, whatever mode the page was in.
            hdnPageMode.Value = 0
            RunScript("$('#hdnPageMode').val('0');", True)

            txtComplEntry.Value = IIf(Not IsDBNull(dr("NAC_COMPLAINT")), dr("NAC_COMPLAINT"), "")

            ' A "Y" in PSYCHO_NONE ticks "no problem" and queues scripts that untick and disable
            ' every input with class chkGroup and disable and clear the other-problem text box.
            ' The individual flags below are still set server-side from their own columns,
            ' independently of this one.
            If Not IsDBNull(dr("PSYCHO_NONE")) AndAlso (dr("PSYCHO_NONE") = "Y") Then
                chkNoProblem.Checked = True
                _genFun.RunScript(Me, "$('input.chkGroup').attr('disabled', true);", True)
                _genFun.RunScript(Me, "$('input.chkGroup').prop('checked', false);", True)
                'Prop solves the problem. DO NOT use attr
                _genFun.RunScript(Me, "$('#txtPhsycologyOther').prop('disabled', true);", True)
                _genFun.RunScript(Me, "$('#txtPhsycologyOther').val('');", True)

            Else
                chkNoProblem.Checked = False
            End If
            If Not IsDBNull(dr("CHANGE_BEHAVIOUR")) AndAlso (dr("CHANGE_BEHAVIOUR") = "Y") Then
                chkChangBehav.Checked = True
            Else
                chkChangBehav.Checked = False
            End If
            ' WITHDRAWN has an explicit "N" branch, but it gives the same result as the fallback.
            ' Only "Y" ticks the box.
            If Not IsDBNull(dr("WITHDRAWN")) AndAlso (dr("WITHDRAWN") = "Y") Then
                chkWithdwn.Checked = True
            ElseIf Not IsDBNull(dr("WITHDRAWN")) AndAlso (dr("WITHDRAWN") = "N") Then
                chkWithdwn.Checked = False
            Else
                chkWithdwn.Checked = False
            End If
            If Not IsDBNull(dr("ANGRY")) AndAlso (dr("ANGRY") = "Y") Then
                chkAngry.Checked = True
            Else
                chkAngry.Checked = False
            End If
            If Not IsDBNull(dr("COMBATIVE")) AndAlso (dr("COMBATIVE") = "Y") Then
                chkCombative.Checked = True
            Else
                chkCombative.Checked = False
            End If
            If Not IsDBNull(dr("UNCOOP")) AndAlso (dr("UNCOOP") = "Y") Then
                chkUnCoop.Checked = True
            Else
                chkUnCoop.Checked = False
            End If
            If Not IsDBNull(dr("AGITATED")) AndAlso (dr("AGITATED") = "Y") Then
                chkAgitated.Checked = True
            Else
                chkAgitated.Checked = False
            End If
            If Not IsDBNull(dr("SCHOOL_ANX")) AndAlso (dr("SCHOOL_ANX") = "Y") Then
                chkSchoolanx.Checked = True
            Else
                chkSchoolanx.Checked = False
            End If
            If Not IsDBNull(dr("ANX")) AndAlso (dr("ANX") = "Y") Then
                chkAnxty.Checked = True
            Else
                chkAnxty.Checked = False
            End If
            If Not IsDBNull(dr("HYPERACTIVE")) AndAlso (dr("HYPERACTIVE") = "Y") Then
                chkHyperactive.Checked = True
            Else
                chkHyperactive.Checked = False
            End If
            If Not IsDBNull(dr("NERVOUS")) AndAlso (dr("NERVOUS") = "Y") Then
                chkNervousness.Checked = True
            Else
                chkNervousness.Checked = False
            End If
            If Not IsDBNull(dr("DEPRESSION")) AndAlso (dr("DEPRESSION") = "Y") Then
                chkDepression.Checked = True
            Else
                chkDepression.Checked = False
            End If
            If Not IsDBNull(dr("COMMUNICATE")) AndAlso (dr("COMMUNICATE") = "Y") Then
                chkCommwell.Checked = True
            Else
                chkCommwell.Checked = False
            End If
            If Not IsDBNull(dr("IRRITABLE")) AndAlso (dr("IRRITABLE") = "Y") Then
                chkIrritable.Checked = True
            Else
                chkIrritable.Checked = False
            End If
            If Not IsDBNull(dr("CRYING")) AndAlso (dr("CRYING") = "Y") Then
                chkCrying2.Checked = True
            Else
                chkCrying2.Checked = False
            End If
            If Not IsDBNull(dr("AGGRESSIVE")) AndAlso (dr("AGGRESSIVE") = "Y") Then
                chkAggressive.Checked = True
            Else
                chkAggressive.Checked = False
            End If

            ' OTHER both ticks the box and enables its free-text box. The text is copied only when
            ' the box ends up ticked, so for any other value the text box keeps its existing
            ' content but is disabled.
            If Not IsDBNull(dr("OTHER")) AndAlso (dr("OTHER") = "Y") Then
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
            ' The household count is written only when it is not null and greater than zero. A
            ' stored 0 or a null leaves txtNoPLW unchanged, unlike the cigarette and alcohol
            ' counts below, which are cleared.
            If Not IsDBNull(dr("OPN_NO_PEOPLE")) Then
                If (dr("OPN_NO_PEOPLE") > 0) Then
                    txtNoPLW.Text = dr("OPN_NO_PEOPLE")
                End If
            End If
            txtFathersJob.Text = IIf(Not IsDBNull(dr("OPC_FATHER")), dr("OPC_FATHER"), "")


            If Not IsDBNull(dr("INSURANCE")) AndAlso (dr("INSURANCE") = "Y") Then
                chkInsurance.Checked = True
            Else
                chkInsurance.Checked = False
            End If

            ' Smoking, quitting, alcohol and stopped-alcohol all follow one pattern. The flag sets
            ' the checkbox and enables its detail box, and the detail text is then loaded
            ' regardless of the flag. A detail value can therefore appear in a disabled box when
            ' the flag is not "Y".
            If Not IsDBNull(dr("SMOKING")) AndAlso (dr("SMOKING") = "Y") Then
                chkSmoking.Checked = True
                txtNoCigarette.Enabled = True
            Else
                chkSmoking.Checked = False
                txtNoCigarette.Enabled = False
            End If
            ' The count is shown only when greater than zero. For example, NO_SIG = 5 shows "5",
            ' while 0 or null clears the box to an empty string.
            If Not IsDBNull(dr("NO_SIG")) AndAlso (dr("NO_SIG")) > 0 Then
                txtNoCigarette.Text = dr("NO_SIG")
            Else
                txtNoCigarette.Text = String.Empty
            End If

            If Not IsDBNull(dr("QUIT")) AndAlso (dr("QUIT") = "Y") Then
                chkQuit.Checked = True
                txtQWhen.Enabled = True
            Else
                chkQuit.Checked = False
                txtQWhen.Enabled = False
            End If
            txtQWhen.Text = IIf(Not IsDBNull(dr("QUIT_WHEN")), dr("QUIT_WHEN"), "")
            If Not IsDBNull(dr("ALCOHOL")) AndAlso (dr("ALCOHOL") = "Y") Then
                chkAlcoholic.Checked = True
                txtAlcoholperday.Enabled = True
            Else
                chkAlcoholic.Checked = False
                txtAlcoholperday.Enabled = False
            End If
            ' Same rule as the cigarette count: a positive NO_ALCOHOL is shown, and zero or null
            ' empties the box.
            If Not IsDBNull(dr("NO_ALCOHOL")) AndAlso (dr("NO_ALCOHOL")) > 0 Then
                txtAlcoholperday.Text = dr("NO_ALCOHOL")
            Else
                txtAlcoholperday.Text = String.Empty
            End If
            If Not IsDBNull(dr("ALCOHOLQUIT")) AndAlso (dr("ALCOHOLQUIT") = "Y") Then
                chkStopped.Checked = True
                txtAlcoholStop.Enabled = True
            Else
                chkStopped.Checked = False
                txtAlcoholStop.Enabled = False
            End If
            txtAlcoholStop.Text = IIf(Not IsDBNull(dr("ALCOHOLQUIT_WHEN")), dr("ALCOHOLQUIT_WHEN"), "")

            ' JOB is stored as "Y"/"N", but the radio list uses positional values. "Y" selects
            ' "0", "N" selects "1" and any other non-null text selects "2". A null JOB leaves the
            ' current selection untouched. If the list has no item with the chosen value, the
            ' SelectedValue setter throws, and the catch below ends the whole load.
            If Not IsDBNull(dr("JOB")) Then
                If (dr("JOB") = "Y") Then
                    btnlJob.SelectedValue = "0"

                ElseIf (dr("JOB") = "N") Then
                    btnlJob.SelectedValue = "1"
                Else
                    btnlJob.SelectedValue = "2"
                End If
            End If

            ' Unlike JOB, the diet type keeps its stored codes: "V" and "N" select the same
            ' values, and anything else non-null selects "2". A null value leaves the selection as
            ' it was.
            If Not IsDBNull(dr("NAC_VEGNONVEG")) Then
                If (dr("NAC_VEGNONVEG") = "V") Then
                    rbtnlFoodType.SelectedValue = "V"

                ElseIf (dr("NAC_VEGNONVEG") = "N") Then
                    rbtnlFoodType.SelectedValue = "N"
                Else
                    rbtnlFoodType.SelectedValue = "2"
                End If
            End If

            If Not IsDBNull(dr("EDUCATION")) AndAlso (dr("EDUCATION") = "Y") Then
                ChkEducation.Checked = True
            Else
                ChkEducation.Checked = False
            End If
            If Not IsDBNull(dr("NORMAL_DIET")) AndAlso (dr("NORMAL_DIET") = "Y") Then
                chkNormaldiet.Checked = True
            Else
                chkNormaldiet.Checked = False
            End If
            If Not IsDBNull(dr("SPECIAL_DIET")) AndAlso (dr("SPECIAL_DIET") = "Y") Then
                chkSpecDiet.Checked = True
                txtspecdiet.Enabled = True
            Else
                chkSpecDiet.Checked = False

            End If
            txtspecdiet.Text = IIf(Not IsDBNull(dr("OPC_SPECIAL_DIET")), dr("OPC_SPECIAL_DIET"), "")

            If Not IsDBNull(dr("BMI_RANGE")) AndAlso (dr("BMI_RANGE") = "Y") Then
                chkBMI.Checked = True
            Else
                chkBMI.Checked = False
            End If
            ' chkSolids exposes Disabled rather than Enabled, so the boolean is the inverse of the
            ' Enabled lines beside it. A "Y" in BREAST_FEED enables frequency, duration and the
            ' solids box, and any other value disables all three. Frequency and duration text is
            ' loaded either way.
            If Not IsDBNull(dr("BREAST_FEED")) AndAlso (dr("BREAST_FEED") = "Y") Then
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
            txtfrequency.Text = IIf(Not IsDBNull(dr("BREAST_FREQ")), dr("BREAST_FREQ"), "")
            txtDuration.Text = IIf(Not IsDBNull(dr("BREAST_DURATION")), dr("BREAST_DURATION"), "")
            ' Solids is ticked from its own column even when breast feeding is not "Y", in which
            ' case it shows ticked but disabled.
            If Not IsDBNull(dr("BREAST_SOLIDS")) AndAlso (dr("BREAST_SOLIDS") = "Y") Then
                chkSolids.Checked = True
            Else
                chkSolids.Checked = False
            End If

            ' Bottle and tube feeding each enable or disable their three detail boxes together
            ' from one flag. The detail text is always loaded afterwards, whatever the flag says.
            If Not IsDBNull(dr("BOTTLE_FORMULA")) AndAlso (dr("BOTTLE_FORMULA") = "Y") Then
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

            If Not IsDBNull(dr("TUBE_FEED")) AndAlso (dr("TUBE_FEED") = "Y") Then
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
            ' The tube frequency is read from the column spelled TUVE_FREQ, and that spelling must
            ' match the data source or the lookup throws.
            txtTubeFrequency.Text = IIf(Not IsDBNull(dr("TUVE_FREQ")), dr("TUVE_FREQ"), "")
            txtAmount1.Text = IIf(Not IsDBNull(dr("TUBE_AMOUNT")), dr("TUBE_AMOUNT"), "")
            txtformulatype.Text = IIf(Not IsDBNull(dr("TUBE_FORMULA")), dr("TUBE_FORMULA"), "")


            ' Self-care, supervision and the four care areas form a chain of gates. SELF_CARE
            ' controls whether the supervision box is usable, and SUPERVISION controls feeding,
            ' hygiene, toileting and ambulation. Each gate is set only from its own column, so
            ' supervision can enable its children even when self-care is not "Y".
            If Not IsDBNull(dr("SELF_CARE")) AndAlso (dr("SELF_CARE") = "Y") Then
                chkSelfCaring.Checked = True
                chkSupervision.Disabled = False
            Else
                chkSelfCaring.Checked = False
                chkSupervision.Disabled = True
            End If

            If Not IsDBNull(dr("SUPERVISION")) AndAlso (dr("SUPERVISION") = "Y") Then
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
            If Not IsDBNull(dr("FEEDING")) AndAlso (dr("FEEDING") = "Y") Then
                chkfeeding.Checked = True
            Else
                chkfeeding.Checked = False
            End If
            ' The column names TOILRTING and AMBUTATION are used exactly as spelled; renaming them
            ' here without renaming them at the source would throw and abort the rest of the load.
            If Not IsDBNull(dr("TOILRTING")) AndAlso (dr("TOILRTING") = "Y") Then
                chkToiletering.Checked = True
            Else
                chkToiletering.Checked = False
            End If
            If Not IsDBNull(dr("HYGIENE")) AndAlso (dr("HYGIENE") = "Y") Then
                chkHygiene.Checked = True
            Else
                chkHygiene.Checked = False
            End If
            If Not IsDBNull(dr("AMBUTATION")) AndAlso (dr("AMBUTATION") = "Y") Then
                chkAmbulation.Checked = True
            Else
                chkAmbulation.Checked = False
            End If
            ' MUSCULO gates the four musculoskeletal detail boxes in the same way supervision
            ' gates the care areas. Each detail box is still ticked from its own column even while
            ' it is disabled.
            If Not IsDBNull(dr("MUSCULO")) AndAlso (dr("MUSCULO") = "Y") Then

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
            If Not IsDBNull(dr("DEFORMITIES")) AndAlso (dr("DEFORMITIES") = "Y") Then
                chkDeformities.Checked = True
            Else
                chkDeformities.Checked = False
            End If

            If Not IsDBNull(dr("AMBUTATION")) AndAlso (dr("AMBUTATION") = "Y") Then
                chkAmbulation.Checked = True
            Else
                chkAmbulation.Checked = False
            End If
            If Not IsDBNull(dr("AMPUTEE")) AndAlso (dr("AMPUTEE") = "Y") Then
                chkAmputee.Checked = True
            Else
                chkAmputee.Checked = False
            End If
            If Not IsDBNull(dr("CONTRACTA")) AndAlso (dr("CONTRACTA") = "Y") Then
                chkContractures.Checked = True
            Else
                chkContractures.Checked = False
            End If
            If Not IsDBNull(dr("BEDRIDDEN")) AndAlso (dr("BEDRIDDEN") = "Y") Then
                chkBedridden.Checked = True
            Else
                chkBedridden.Checked = False
            End If

            ' Assistive-device use and "none" are read from separate columns and are not made
            ' mutually exclusive here, so both can show ticked if both are "Y".
            If Not IsDBNull(dr("ASSIST_USE")) AndAlso (dr("ASSIST_USE") = "Y") Then
                chkassiDevice.Checked = True
            Else
                chkassiDevice.Checked = False
            End If
            If Not IsDBNull(dr("ASSIST_NONE")) AndAlso (dr("ASSIST_NONE") = "Y") Then
                chkNone.Checked = True
            Else
                chkNone.Checked = False
            End If

            ' The nutritional and functional screening flags each enable their own specify box.
            ' The specify text is loaded whatever the flag's value.
            If Not IsDBNull(dr("NUTRI_SCREEN")) AndAlso (dr("NUTRI_SCREEN") = "Y") Then
                chkNutrifeeding.Checked = True
                txtNutritinalfeed.Enabled = True
            Else
                chkNutrifeeding.Checked = False
                txtNutritinalfeed.Enabled = False
            End If
            txtNutritinalfeed.Text = IIf(Not IsDBNull(dr("NUTRI_SPECIFY")), dr("NUTRI_SPECIFY"), "")
            If Not IsDBNull(dr("FUNCT_SCREEN")) AndAlso (dr("FUNCT_SCREEN") = "Y") Then
                chkfunctionalstat.Checked = True
                txtfuncStatus.Enabled = True
            Else
                chkfunctionalstat.Checked = False
                txtfuncStatus.Enabled = False

            End If

            txtfuncStatus.Text = IIf(Not IsDBNull(dr("FUNCT_SPECIFY")), dr("FUNCT_SPECIFY"), "")

            ' The growth-and-development grid must already have at least seven data rows with a
            ' ddlStatus drop-down in cell 1. Fewer rows, or a missing control, throws and is
            ' logged by the catch. Row index maps to column: 0 SOCIAL_SMILE, 1 TEETH, 2 SAT, 3
            ' WALK, 4 WORDS, 5 SENTENCE, 6 TOILET.
            For i As Integer = 0 To 6
                Dim ddlGrowth As DropDownList = DirectCast(gvGrwthAndDev.Rows(i).Cells(1).FindControl("ddlStatus"), DropDownList)
                ' For each milestone, "1", "2" or "3" selects the item with that value; the
                ' integer is converted to its string form, so TEETH = "2" selects "2". Any other
                ' non-null text assigns Nothing, which clears the drop-down's selection, and a
                ' null column leaves the selection unchanged.
                If i = 0 AndAlso Not IsDBNull(dr("SOCIAL_SMILE")) Then
                    If (dr("SOCIAL_SMILE") = "1") Then
                        ddlGrowth.SelectedValue = 1
                    ElseIf (dr("SOCIAL_SMILE") = "2") Then
                        ddlGrowth.SelectedValue = 2
                    ElseIf (dr("SOCIAL_SMILE") = "3") Then
                        ddlGrowth.SelectedValue = 3
                    Else
                        ddlGrowth.SelectedValue = Nothing
                    End If
                End If

                If i = 0 Then
                    If Not IsDBNull(dr("SOCIAL_SMILE")) Then
                        If (dr("SOCIAL_SMILE") = "1") Then
                            ddlGrowth.SelectedValue = 1
                        ElseIf (dr("SOCIAL_SMILE") = "2") Then
                            ddlGrowth.SelectedValue = 2
                        ElseIf (dr("SOCIAL_SMILE") = "3") Then
                            ddlGrowth.SelectedValue = 3
                        Else
                            ddlGrowth.SelectedValue = Nothing
                        End If
                    End If
                ElseIf i = 1 Then
                    If Not IsDBNull(dr("TEETH")) Then
                        If (dr("TEETH") = "1") Then
                            ddlGrowth.SelectedValue = 1
                        ElseIf (dr("TEETH") = "2") Then
                            ddlGrowth.SelectedValue = 2
                        ElseIf (dr("TEETH") = "3") Then
                            ddlGrowth.SelectedValue = 3
                        Else
                            ddlGrowth.SelectedValue = Nothing
                        End If
                    End If

                ElseIf i = 2 Then
                    If Not IsDBNull(dr("SAT")) Then
                        If (dr("SAT") = "1") Then
                            ddlGrowth.SelectedValue = 1
                        ElseIf (dr("SAT") = "2") Then
                            ddlGrowth.SelectedValue = 2
                        ElseIf (dr("SAT") = "3") Then
                            ddlGrowth.SelectedValue = 3
                        Else
                            ddlGrowth.SelectedValue = Nothing
                        End If
                    End If

                ElseIf i = 3 Then
                    If Not IsDBNull(dr("WALK")) Then
                        If (dr("WALK") = "1") Then
                            ddlGrowth.SelectedValue = 1
                        ElseIf (dr("WALK") = "2") Then
                            ddlGrowth.SelectedValue = 2
                        ElseIf (dr("WALK") = "3") Then
                            ddlGrowth.SelectedValue = 3
                        Else
                            ddlGrowth.SelectedValue = Nothing
                        End If
                    End If

                ElseIf i = 4 Then
                    If Not IsDBNull(dr("WORDS")) Then
                        If (dr("WORDS") = "1") Then
                            ddlGrowth.SelectedValue = 1
                        ElseIf (dr("WORDS") = "2") Then
                            ddlGrowth.SelectedValue = 2
                        ElseIf (dr("WORDS") = "3") Then
                            ddlGrowth.SelectedValue = 3
                        Else
                            ddlGrowth.SelectedValue = Nothing
                        End If
                    End If

                ElseIf i = 5 Then
                    If Not IsDBNull(dr("SENTENCE")) Then
                        If (dr("SENTENCE") = "1") Then
                            ddlGrowth.SelectedValue = 1
                        ElseIf (dr("SENTENCE") = "2") Then
                            ddlGrowth.SelectedValue = 2
                        ElseIf (dr("SENTENCE") = "3") Then
                            ddlGrowth.SelectedValue = 3
                        Else
                            ddlGrowth.SelectedValue = Nothing
                        End If
                    End If

                ElseIf i = 6 Then
                    If Not IsDBNull(dr("TOILET")) Then
                        If (dr("TOILET") = "1") Then
                            ddlGrowth.SelectedValue = 1
                        ElseIf (dr("TOILET") = "2") Then
                            ddlGrowth.SelectedValue = 2
                        ElseIf (dr("TOILET") = "3") Then
                            ddlGrowth.SelectedValue = 3

                        Else
                            ddlGrowth.SelectedValue = Nothing
                        End If
                    End If

                End If
            Next

        Catch ex As Exception
            ' The exception is logged with the method name, message and request URL and is not
            ' rethrown. The caller cannot tell the load failed, and the page renders with whatever
            ' was filled in before the failing line.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, String.Empty, String.Empty)
        End Try
    End Sub

End Class
