Imports Cylaza.Mediware.CAS.DataAccess

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>The nurse assessments of patient visits and the lists the assessment page shows.</summary>
    Public Class CareDeskBLL
        ''' <summary>
        ''' The NurseAssessment columns that hold a CareDeskdto property: "Property" where the
        ''' column has the property's name, else "Property:COLUMN".
        ''' </summary>
        Private Shared ReadOnly AssessmentColumns() As String = {
            "PSYCHO_NONE", "WithDrawn", "ANX", "COMMUNICATE", "IRRITABLE", "Angry", "Combative",
            "HyperActive", "Depression", "AGGRESSIVE", "CRYING", "UnCoop", "Agitated", "Nervous", "Other",
            "OPC_PHY_OTHER", "opc_living", "Opc_relation", "Opn_No_People", "No_Sig", "Insurance",
            "Smoking", "Quit", "Quit_when", "ALCOHOL", "ALCOHOLQUIT", "EDUCATION", "Job", "Pain",
            "PAIN_SCORE", "SuperVision", "Feeding", "Hygiene", "Musculo", "Deformities", "Bedridden",
            "Assist_None", "Assist_Use", "NUTRI_SCREEN", "NUTRI_SPECIFY", "FUNCT_SCREEN", "FUNCT_SPECIFY",
            "Medication", "IMMUN_UPTODATE", "TETANUS", "TETANUS_DATE", "VIAGRA", "TRIAGE_DATE",
            "RESP_TYPE", "RESP_REMARKS", "RESP_PEFR", "NEURO_ALERT", "NEURO_PAIN", "NEURO_VOICE",
            "NEURO_UNRESPONSE", "NEURO_GCS", "CHANGE_VISION", "CHANGE_HEARING", "CHANGE_AMBULATION",
            "CHANGE_SPEAKING", "CHANGE_OTHER", "CHANGE_REMARKS", "BREATH_NORMAL", "BREATH_LEFT",
            "BREATH_RIGHT", "FILE_REQUEST", "LMP_OTHER", "LMP_DATE", "LMP_WEEKS", "LMP_REMARKS",
            "NEE_CODE", "BG_CODE", "INJ_CODE", "PastHistory", "Teeth", "Sat", "Walk", "Words", "Sentence",
            "Toilet", "IN_CODE", "MultiHospitalCode:HO_CODE", "DocCode:DO_CODE", "UserCode:US_CODE",
            "VisltSlNo:VSC_SLNO", "VisitStatus:VISIT_STATUS", "EditDate:EDIT_DATE", "KinMobNo:KIN_MOBNO",
            "NextOfKin:NEXT_OF_KIN", "FamilyHistory:nac_famhistory", "Complaints:NAC_COMPLAINT",
            "NurseNotes:NURSE_NOTES", "ModeofArrival:MODE_ARRIVAL", "othrmodeofArrival:OPC_MODE_ARRIVAL",
            "AccompaniedBy:ACCOMPANIED", "othrAccompanied:OPC_ACCOMPANIED",
            "WaitingInformed:NAN_WAITINGINFORMED", "ExpectedWaitingTime:NAN_WAITINGTIME",
            "ChangeBehaviour:CHANGE_BEHAVIOUR", "SchoolAnx:SCHOOL_ANX", "Father:OPC_FATHER",
            "NUMOFALCOHOL:NO_ALCOHOL", "ALCOHOLQUITWHEN:ALCOHOLQUIT_WHEN", "vegOrNonVeg:NAC_VEGNONVEG",
            "NormalDiet:NORMAL_DIET", "SpecialDiet:SPECIAL_DIET", "OpcSpecialDiet:OPC_SPECIAL_DIET",
            "BMIRange:BMI_RANGE", "Breastfeed:BREAST_FEED", "BreastFreq:BREAST_FREQ",
            "BreastDuration:BREAST_DURATION", "BreastSolids:BREAST_SOLIDS", "BottleFormula:BOTTLE_FORMULA",
            "BottleFrq:BOTTLE_FRQ", "BottleAmount:BOTTLE_AMOUNT", "BottleType:BOTTLE_TYPE",
            "TubeFeed:TUBE_FEED", "TubeAmount:TUBE_AMOUNT", "TubeFormula:TUBE_FORMULA",
            "TubeFrequency:TUVE_FREQ", "SelfCare:SELF_CARE", "Toiletering:TOILRTING", "Ambutation",
            "Ambutee:AMPUTEE", "Contracta", "PastMedication:NAC_PASTMEDICATION", "CATriage:TRIAGE",
            "AttendedDateTime:NAD_AttendDateTime", "AttendedDDocode:NAC_AttendDocode",
            "Location:NAC_LOCATION", "VISIT_HOURS:NAC_VisitWithIn42TO75", "EyeOpening:NAN_EyeOpening",
            "MotorResponse:NAN_MotorResponse", "VerbalResponse:NAN_VerbalResponse",
            "SocialSmile:SOCIAL_SMILE"}

        ''' <summary>The lookup lists of a department; department "0" lists them all.</summary>
        Public Function GetAllBGMeter(deptCode As String) As DataTable
            Return SqliteHelper.GetTable("SELECT BG_CODE, BG_DESC FROM BGMeter WHERE ? IN ('0', DT_CODE) ORDER BY BG_CODE", deptCode)
        End Function

        Public Function GetAllInjDevices(deptCode As String) As DataTable
            Return SqliteHelper.GetTable("SELECT INJ_CODE, INJ_DESC FROM InjDevice WHERE ? IN ('0', DT_CODE) ORDER BY INJ_CODE", deptCode)
        End Function

        Public Function GetAllNeedleDetails(deptCode As String) As DataTable
            Return SqliteHelper.GetTable("SELECT nee_code, nee_desc FROM Needle WHERE ? IN ('0', DT_CODE) ORDER BY nee_code", deptCode)
        End Function

        Public Function GetInfiltrate(deptCode As String) As DataTable
            Return SqliteHelper.GetTable("SELECT in_code, in_desc FROM Infiltrate WHERE ? IN ('0', DT_CODE) ORDER BY in_code", deptCode)
        End Function

        ''' <summary>
        ''' The assessment of that serial number and entry time; with prevData "Previous", the
        ''' patient's latest assessment.
        ''' </summary>
        Public Function LoadPrevNextAsssessments(entDate As Date, naSlno As Integer, prevData As String, ptNo As String, doCode As String, filter As String) As DataTable
            If prevData = "Previous" Then
                Return SqliteHelper.GetTable("SELECT a.*, p.PTC_KINCONTACTNO FROM NurseAssessment a LEFT JOIN Patient p ON p.PT_NO = a.PT_NO WHERE a.NA_SLNO = ?", LatestAssessment(ptNo))
            End If
            Return SqliteHelper.GetTable("SELECT a.*, p.PTC_KINCONTACTNO FROM NurseAssessment a LEFT JOIN Patient p ON p.PT_NO = a.PT_NO WHERE a.NA_SLNO = ? AND a.ENT_DATE = ?", naSlno, entDate)
        End Function

        Public Function GetPainAssessments(naSlno As Integer) As DataTable
            Return SqliteHelper.GetTable("SELECT p.slno, p.NP_location, p.NP_INTENSITY, p.NP_FREQ, p.NP_DURATION, p.NP_CHAR, c.NCH_DESC AS NP_CHARDESC, p.NP_RADIATION " &
                "FROM NurseAssessPain p LEFT JOIN PainCharacter c ON c.NCH_CODE = p.NP_CHAR WHERE p.NA_SLNO = ? ORDER BY p.slno", naSlno)
        End Function

        ''' <summary>The paediatric scores of an assessment; with prevData "Previous", of the patient's latest one.</summary>
        Public Function GetPeadiacAssess(naSlno As Integer, prevData As String, ptNo As String, doCode As String) As DataTable
            If prevData = "Previous" Then naSlno = LatestAssessment(ptNo)
            Return SqliteHelper.GetTable("SELECT NF_SLNO, NF_SCORE, NF_DESC FROM NurseAssessFunctionality WHERE NA_SLNO = ? ORDER BY NF_SLNO", naSlno)
        End Function

        Public Function GetNurseProc(naSlno As Integer) As DataTable
            Return SqliteHelper.GetTable("SELECT p.slno, p.PD_CODE, m.PDC_DESC FROM NurseProcedure p " &
                "LEFT JOIN NurseProcedureMaster m ON m.PD_CODE = p.PD_CODE WHERE p.NA_SLNO = ? ORDER BY p.slno", naSlno)
        End Function

        ''' <summary>The user who wrote the assessment, or "" when there is none.</summary>
        Public Function GetNurseNotesOnDate(ptNo As String, visitNo As String, naSlno As String) As String
            Return Convert.ToString(SqliteHelper.GetValue("SELECT US_CODE FROM NurseAssessment WHERE PT_NO = ? AND VSC_SLNO = ? AND NA_SLNO = ?", ptNo, visitNo, naSlno))
        End Function

        Public Function GetPatientDetails(ptNo As String, visitDate As Date) As DataTable
            Return SqliteHelper.GetTable("SELECT PT_NO, PTC_PTNAME, PTC_KINCONTACTNO FROM Patient WHERE PT_NO = ?", ptNo)
        End Function

        ''' <summary>The next of kin recorded for the visit, or Nothing when none is.</summary>
        Public Function GetPatientKinDetails(ptNo As String, visitNo As String) As DataTable
            Dim kin = SqliteHelper.GetTable("SELECT ContactPerson, ContactNo FROM PatientKin WHERE PT_NO = ? AND VSC_SLNO = ?", ptNo, visitNo)
            Return If(kin.Rows.Count > 0, kin, Nothing)
        End Function

        ''' <summary>The visit's assessments, latest first.</summary>
        Public Function GetNurseNotes(ptNo As String, visitNo As String, filter As String) As DataTable
            Return SqliteHelper.GetTable("SELECT a.NA_CODE, a.NA_SLNO, a.ENT_DATE, a.US_CODE, a.DO_CODE, a.PT_NO, a.VSC_SLNO, v.VSD_DATE, v.OPN_KEY " &
                "FROM NurseAssessment a JOIN Visit v ON v.PT_NO = a.PT_NO AND v.VSC_SLNO = a.VSC_SLNO " &
                "WHERE a.PT_NO = ? AND a.VSC_SLNO = ? ORDER BY a.ENT_DATE DESC, a.NA_SLNO DESC", ptNo, visitNo)
        End Function

        Public Function GetDoctorName(doCode As String) As DataTable
            Return SqliteHelper.GetTable("SELECT DOC_NAME, DT_CODE FROM Doctor WHERE DO_CODE = ?", doCode)
        End Function

        Public Function GetPedAssessCatgory() As DataTable
            Return SqliteHelper.GetTable("SELECT NC_CODE, NC_DESC FROM PedAssessCategory ORDER BY NC_CODE")
        End Function

        Public Function GetPainAssesscharacters() As DataTable
            Return SqliteHelper.GetTable("SELECT NCH_CODE, NCH_DESC FROM PainCharacter ORDER BY NCH_CODE")
        End Function

        ''' <summary>
        ''' Stores the assessment with its pain rows, paediatric scores and procedures: a new one in
        ''' page mode 0, else the one of the dto's NASlno and NACode, whose rows are replaced.
        ''' Returns False when there is no such assessment.
        ''' </summary>
        Public Function SaveCareDeskNurseNotes(dto As CareDeskdto) As Boolean
            Dim columns = AssessmentColumns.Select(Function(c) c.Split(":"c)).ToList
            Dim names = columns.Select(Function(c) c.Last).ToList
            Dim values = columns.Select(Function(c) CallByName(dto, c.First, CallType.Get)).ToList
            Using connection = SqliteHelper.Open(), transaction = connection.BeginTransaction
                Dim naSlno As Object = dto.NASlno
                If dto.PageMode = "1" Then
                    values.AddRange({dto.NASlno, dto.NACode})
                    If SqliteHelper.Command(connection, "UPDATE NurseAssessment SET " & String.Join(" = ?, ", names) & " = ? WHERE NA_SLNO = ? AND NA_CODE = ?", values).ExecuteNonQuery() = 0 Then
                        Return False
                    End If
                Else
                    names.AddRange({"PT_NO", "ENT_DATE"})
                    values.AddRange({dto.PatientNo, dto.ENT_DATE})
                    SqliteHelper.Command(connection, "INSERT INTO NurseAssessment (" & String.Join(", ", names) & ") VALUES (" & String.Join(", ", names.Select(Function(n) "?")) & ")", values).ExecuteNonQuery()
                    naSlno = SqliteHelper.Command(connection, "UPDATE NurseAssessment SET NA_CODE = NA_SLNO WHERE NA_SLNO = last_insert_rowid(); SELECT last_insert_rowid()", {}).ExecuteScalar()
                End If
                For Each table In {"NurseAssessPain", "NurseAssessFunctionality", "NurseProcedure"}
                    SqliteHelper.Command(connection, "DELETE FROM " & table & " WHERE NA_SLNO = ?", {naSlno}).ExecuteNonQuery()
                Next
                For Each pain In dto.lstNursePain
                    SqliteHelper.Command(connection, "INSERT INTO NurseAssessPain (NA_SLNO, slno, NP_location, NP_INTENSITY, NP_FREQ, NP_DURATION, NP_CHAR, NP_RADIATION) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                        {naSlno, pain.NpSlno, pain.NpLocation, pain.NpIntensity, pain.NpFrequency, pain.NpDuration, pain.NCHCode, pain.NPRadiation}).ExecuteNonQuery()
                Next
                For Each score In dto.lstNurseAssessFun
                    SqliteHelper.Command(connection, "INSERT INTO NurseAssessFunctionality (NA_SLNO, NF_SLNO, NC_CODE, NF_SCORE, NF_DESC) VALUES (?, ?, ?, ?, ?)",
                        {naSlno, score.NFSlno, score.NCCode, score.NFScore, score.NFDesc}).ExecuteNonQuery()
                Next
                For Each procedure In dto.lstNurseProcedure
                    SqliteHelper.Command(connection, "INSERT INTO NurseProcedure (NA_SLNO, slno, PD_CODE, PT_NO, US_CODE, HO_CODE) VALUES (?, ?, ?, ?, ?, ?)",
                        {naSlno, procedure.NProc_SLNO, procedure.NProc_PDCode, procedure.NProc_PTNO, procedure.NProc_UserCode, procedure.NProc_MHCODE}).ExecuteNonQuery()
                Next
                transaction.Commit()
            End Using
            Return True
        End Function

        ''' <summary>The serial number of the patient's latest assessment (0 when there is none).</summary>
        Private Function LatestAssessment(ptNo As String) As Integer
            Return CInt(If(SqliteHelper.GetValue("SELECT NA_SLNO FROM NurseAssessment WHERE PT_NO = ? ORDER BY ENT_DATE DESC, NA_SLNO DESC LIMIT 1", ptNo), 0))
        End Function
    End Class
End Namespace
