''' <summary>Save a new assessment, reopen it and save it again, as the page's scripts post the form.</summary>
<Collection("Host")>
Public Class SaveTests
    ''' <summary>
    ''' This comes from the shared "Host" collection fixture, so settings changed here must be
    ''' restored for the other classes.
    ''' </summary>
    Private ReadOnly _host As Host

    ''' <summary>Every tab's fields as a nurse fills them (ticked boxes post their value "0", or "on" without one).</summary>
    Private Shared ReadOnly Filled As New Dictionary(Of String, String) From {
        {"txtComplEntry", "Fever since two days"}, {"txtPastHistory", "Asthma"}, {"txtfamilyHistory", "Diabetes in father"}, {"txtNurseNote", "Vitals stable"},
        {"btnlArrivalMode", "5"}, {"div_otherMode", "Taxi"}, {"btnlAccommBy", "4"}, {"divotheraccom", "Neighbour"}, {"rdoWaitInform", "1"}, {"txtWaitingTime", "20 min"},
        {"chkChangBehav", "0"}, {"chkWithdwn", "0"}, {"chkSchoolanx", "0"}, {"chkAnxty", "0"}, {"chkCommwell", "0"}, {"chkIrritable", "0"}, {"chkAngry", "0"},
        {"chkCombative", "0"}, {"chkHyperactive", "0"}, {"chkDepression", "0"}, {"chkAggressive", "0"}, {"chkCrying2", "0"}, {"chkUnCoop", "0"},
        {"chkAgitated", "0"}, {"chkNervousness", "0"}, {"chkother", "0"}, {"txtPhsycologyOther", "Restless"},
        {"txtLivingWith", "Parents"}, {"txtRelationship", "Son"}, {"txtNoPLW", "4"}, {"txtFathersJob", "Teacher"}, {"btnlJob", "0"}, {"ChkEducation", "0"},
        {"chkInsurance", "0"}, {"chkSmoking", "0"}, {"txtNoCigarette", "5"}, {"chkQuit", "0"}, {"txtQWhen", "2020"}, {"chkAlcoholic", "0"},
        {"txtAlcoholperday", "2"}, {"chkStopped", "0"}, {"txtAlcoholStop", "2021"}, {"rbtnlPresenceofPain", "0"}, {"chkpain6", "on"},
        {"chkNormaldiet", "0"}, {"chkSpecDiet", "0"}, {"txtspecdiet", "Low salt"}, {"chkBMI", "0"}, {"rbtnlFoodType", "N"},
        {"chkBrFeeding", "0"}, {"txtfrequency", "3 hourly"}, {"txtDuration", "10 min"}, {"chkSolids", "0"},
        {"chkBottlefeed", "0"}, {"txtformula", "Lactogen"}, {"txtAmount", "60 ml"}, {"txtBottleFrequency", "4 hourly"},
        {"chktubefeed", "0"}, {"txtformulatype", "Peptamen"}, {"txtAmount1", "100 ml"}, {"txtTubeFrequency", "6 hourly"},
        {"chkSelfCaring", "0"}, {"chkSupervision", "0"}, {"chkfeeding", "0"}, {"chkToiletering", "0"}, {"chkHygiene", "0"}, {"chkAmbulation", "0"},
        {"chkMusculo", "0"}, {"chkDeformities", "0"}, {"chkAmputee", "0"}, {"chkContractures", "0"}, {"chkBedridden", "0"}, {"chkassiDevice", "0"},
        {"chkNutrifeeding", "0"}, {"txtNutritinalfeed", "Poor appetite"}, {"chkfunctionalstat", "0"}, {"txtfuncStatus", "Needs help"},
        {"gvPeadiacAssess$ctl02$ddlScore", "3"}, {"gvPeadiacAssess$ctl02$txtDescription", "Feeds slowly"},
        {"gvPeadiacAssess$ctl04$ddlScore", "1"}, {"gvPeadiacAssess$ctl04$txtDescription", "Few words"},
        {"gvGrwthAndDev$ctl02$ddlStatus", "2"}, {"gvGrwthAndDev$ctl03$ddlStatus", "3"}, {"gvGrwthAndDev$ctl04$ddlStatus", "2"}, {"gvGrwthAndDev$ctl05$ddlStatus", "3"},
        {"gvGrwthAndDev$ctl06$ddlStatus", "2"}, {"gvGrwthAndDev$ctl07$ddlStatus", "3"}, {"gvGrwthAndDev$ctl08$ddlStatus", "2"},
        {"txtMedDetails", "Paracetamol"}, {"txtPastMedDetails", "Salbutamol"}, {"isImmunistionUptoDate", "2"}, {"rbtnltetanusdate", "0"},
        {"dpTetDate", "05/03/2024"}, {"chkViagraUse", "0"}, {"ChkCATriage", "0"}, {"txtCATriage", "14/12/2026 10:45:00 AM"}, {"hdnTriage", "W"},
        {"ChkAttendeddate", "0"}, {"txtAttendeddate", "14/12/2026 11:15:00 AM"}, {"txtAttendeddoctor", "Dr. Priya Nair"}, {"hidattendeddoctor", "D2"},
        {"rbtnlRespirationTypes", "2"}, {"txtRespirationOther", "Shallow"}, {"txtPEFR", "350"},
        {"chkAlert", "0"}, {"chkResponseVoice", "0"}, {"chkResponcePain", "0"}, {"chkUnresponsive", "0"},
        {"txtGCS", "13"}, {"ddlEyeopening", "3"}, {"ddlMotorResponse", "5"}, {"ddlVerbalResponse", "4"},
        {"chkVision", "0"}, {"chkHearing", "0"}, {"chkSpeaking", "0"}, {"chkChangesAmbulation", "0"}, {"chkEROther", "0"}, {"txtOtherChanges", "Slurred"},
        {"chkNormalBrSound", "0"}, {"txtLeft", "Wheeze"}, {"txtRight", "Clear"}, {"txtLocation", "Bay 3"}, {"chkfile", "on"}, {"chkvisit", "on"},
        {"chkLMPDate", "0"}, {"txtLMPDate", "01/11/2026"}, {"txtPregDays", "6"}, {"chkLMPOther", "0"}, {"txtLMPOther", "Irregular"},
        {"ddlNeedle", "1"}, {"ddlBGMeter", "1"}, {"ddlInjDevice", "1"}, {"ddlInfilterate", "1"}}

    ''' <summary>The NurseAssessment columns those fields store, "COLUMN=value" joined by "|".</summary>
    Private Const Stored As String = "NAC_COMPLAINT=Fever since two days|PastHistory=Asthma|nac_famhistory=Diabetes in father|NURSE_NOTES=Vitals stable|" &
        "MODE_ARRIVAL=O|OPC_MODE_ARRIVAL=Taxi|ACCOMPANIED=O|OPC_ACCOMPANIED=Neighbour|NAN_WAITINGINFORMED=Y|NAN_WAITINGTIME=20 min|PSYCHO_NONE=N|" &
        "CHANGE_BEHAVIOUR=Y|WITHDRAWN=Y|SCHOOL_ANX=Y|ANX=Y|COMMUNICATE=Y|IRRITABLE=Y|ANGRY=Y|COMBATIVE=Y|HYPERACTIVE=Y|DEPRESSION=Y|AGGRESSIVE=Y|" &
        "CRYING=Y|UNCOOP=Y|AGITATED=Y|NERVOUS=Y|OTHER=Y|OPC_PHY_OTHER=Restless|OPC_LIVING=Parents|OPC_RELATION=Son|OPN_NO_PEOPLE=4|OPC_FATHER=Teacher|" &
        "JOB=Y|EDUCATION=Y|INSURANCE=Y|SMOKING=Y|NO_SIG=5|QUIT=Y|QUIT_WHEN=2020|ALCOHOL=Y|NO_ALCOHOL=2|ALCOHOLQUIT=Y|ALCOHOLQUIT_WHEN=2021|" &
        "PAIN=Y|PAIN_SCORE=6|NORMAL_DIET=Y|SPECIAL_DIET=Y|OPC_SPECIAL_DIET=Low salt|BMI_RANGE=Y|NAC_VEGNONVEG=N|BREAST_FEED=Y|BREAST_FREQ=3 hourly|" &
        "BREAST_DURATION=10 min|BREAST_SOLIDS=Y|BOTTLE_FORMULA=Y|BOTTLE_TYPE=Lactogen|BOTTLE_AMOUNT=60 ml|BOTTLE_FRQ=4 hourly|TUBE_FEED=Y|" &
        "TUBE_FORMULA=Peptamen|TUBE_AMOUNT=100 ml|TUVE_FREQ=6 hourly|SELF_CARE=Y|SUPERVISION=Y|FEEDING=Y|TOILRTING=Y|HYGIENE=Y|AMBUTATION=Y|" &
        "MUSCULO=Y|DEFORMITIES=Y|AMPUTEE=Y|CONTRACTA=Y|BEDRIDDEN=Y|ASSIST_USE=Y|ASSIST_NONE=N|NUTRI_SCREEN=Y|NUTRI_SPECIFY=Poor appetite|" &
        "FUNCT_SCREEN=Y|FUNCT_SPECIFY=Needs help|SOCIAL_SMILE=2|TEETH=3|SAT=2|WALK=3|WORDS=2|SENTENCE=3|TOILET=2|MEDICATION=Paracetamol|" &
        "NAC_PASTMEDICATION=Salbutamol|IMMUN_UPTODATE=U|TETANUS=Y|VIAGRA=Y|TRIAGE=W|NAC_AttendDocode=D2|RESP_TYPE=O|RESP_REMARKS=Shallow|" &
        "RESP_PEFR=350|NEURO_ALERT=Y|NEURO_VOICE=Y|NEURO_PAIN=Y|NEURO_UNRESPONSE=Y|NEURO_GCS=13|NAN_EyeOpening=3|NAN_MotorResponse=5|" &
        "NAN_VerbalResponse=4|CHANGE_VISION=Y|CHANGE_HEARING=Y|CHANGE_SPEAKING=Y|CHANGE_AMBULATION=Y|CHANGE_OTHER=Y|CHANGE_REMARKS=Slurred|" &
        "BREATH_NORMAL=Y|BREATH_LEFT=Wheeze|BREATH_RIGHT=Clear|NAC_LOCATION=Bay 3|FILE_REQUEST=Y|NAC_VisitWithIn42TO75=Y|LMP_OTHER=Y|LMP_WEEKS=6|" &
        "LMP_REMARKS=Irregular|NEE_CODE=1|BG_CODE=1|INJ_CODE=1|in_code=1|US_CODE=NURSE1|VSC_SLNO=V1"

    Public Sub New(host As Host)
        _host = host
    End Sub

    ''' <summary>Opens a fresh visit, adds a pain row and a procedure, and saves every tab; returns the patient number.</summary>
    Private Function SaveFilled(browser As Browser) As String
        ' Each call makes its own visit, so the assessment queries below find only this save's
        ' rows.
        Dim ptNo = Host.NewVisit()
        browser.Open(Host.CareDeskEntryQuery(ptNo))
        ' Only the footer's hidden fields are posted, as if the change handlers had already run;
        ' the stored pain row comes from these values.
        browser.AddRow("RptrPainAssess", New Dictionary(Of String, String) From {{"hdnFooterLocation", "Left knee"}, {"hidFooterIntensity", "6"},
            {"hidfooterIntensitydesc", "6-Moderate Pain"}, {"hidFooterFrequency", "Hourly"}, {"hidFooterDuration", "2 days"},
            {"hidfooterCharater", "2"}, {"hidfooterCharDesc", "Dull"}, {"hidFooterRadiation", "Calf"}})
        ' The row must be accepted, so the page carries no warning script.
        Assert.DoesNotContain("ShowError(", browser.Html)
        browser.AddRow("rptrProcedures", New Dictionary(Of String, String) From {{"hidFooterProcedure", "PR2"}, {"hidFooterProcedureDesc", "Injection IM"}})
        Assert.DoesNotContain("ShowError(", browser.Html)
        ' Every tab is posted in one save, so each column in Stored depends on this single
        ' postback.
        browser.PostBack("btnSave", Filled)
        Assert.Contains("ShowError('Info','Data Saved')", browser.Html)
        Return ptNo
    End Function

    Private Shared Function Assessments(ptNo As String) As DataTable
        ' Returns every assessment row for the patient; callers use Single to show that one save
        ' made exactly one row.
        Return SqliteHelper.GetTable("SELECT * FROM NurseAssessment WHERE PT_NO = ?", ptNo)
    End Function

    Private Shared Function Rows(sql As String, naSlno As Object) As String
        ' Joins the columns with commas and the rows with semicolons; for example, two
        ' functionality rows give "1,1,3,Feeds slowly;3,3,1,Few words".
        Return String.Join(";", SqliteHelper.GetTable(sql, naSlno).Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
    End Function

    <Fact>
    Public Sub SaveStoresEveryTabAndReloadsTheAssessment()
        Dim browser As New Browser(_host)
        Dim ptNo = SaveFilled(browser)

        ' Single fails unless the save stored exactly one assessment.
        Dim row = Assessments(ptNo).Rows.Cast(Of DataRow).Single
        ' Each "COLUMN=value" pair is compared as a string, and Convert.ToString turns a DBNull
        ' into an empty string. The failure message names the column and its actual value, and the
        ' pairs show that ticked boxes store Y and list indexes store letter codes, for example
        ' btnlArrivalMode 5 as MODE_ARRIVAL O.
        For Each pair In Stored.Split("|"c).Select(Function(p) p.Split("="c))
            Assert.True(pair(1) = Convert.ToString(row(pair(0))), pair(0) & ": " & Convert.ToString(row(pair(0))))
        Next
        ' The posted text is day-first while VB date literals are month-first, so this checks that
        ' the page parsed the four dates day-first.
        Assert.Equal({#3/5/2024#, #12/14/2026 10:45:00 AM#, #12/14/2026 11:15:00 AM#, #11/1/2026#},
                     {CDate(row("TETANUS_DATE")), CDate(row("TRIAGE_DATE")), CDate(row("NAD_AttendDateTime")), CDate(row("LMP_DATE"))})
        ' The one pain row gets slno 1 and stores the character code 2, not the description
        ' "Dull".
        Assert.Equal("1,Left knee,6,Hourly,2 days,2,Calf", Rows("SELECT slno, NP_location, NP_INTENSITY, NP_FREQ, NP_DURATION, NP_CHAR, NP_RADIATION FROM NurseAssessPain WHERE NA_SLNO = ?", row("NA_SLNO")))
        ' Only grid rows given a score are stored: ctl02 and ctl04, that is, categories 1 and 3.
        ' NF_SLNO follows the row position, 1 and 3, rather than counting 1 and 2.
        Assert.Equal("1,1,3,Feeds slowly;3,3,1,Few words", Rows("SELECT NF_SLNO, NC_CODE, NF_SCORE, NF_DESC FROM NurseAssessFunctionality WHERE NA_SLNO = ? ORDER BY NF_SLNO", row("NA_SLNO")))
        Assert.Equal("1,PR2", Rows("SELECT slno, PD_CODE FROM NurseProcedure WHERE NA_SLNO = ?", row("NA_SLNO")))

        ' After the save the page switches to edit: new mode 0, page mode 1, and the hidden code
        ' and serial of the stored row, so a further save updates it.
        Assert.Equal({"0", "1", row("NA_CODE").ToString, row("NA_SLNO").ToString},
                     {browser.Field("hdnNewMode"), browser.Field("hdnPageMode"), browser.Field("hdnNaCode"), browser.Field("hdnNaSlno")})
        ' The entry time is formatted like "dd/MMM/yyyy hh:mm:ss tt" with the invariant culture,
        ' the same text the assessment list link and the EntryDate label show.
        Dim entered = CDate(row("ENT_DATE")).ToString("dd/MMM/yyyy hh:mm:ss tt", Globalization.CultureInfo.InvariantCulture)
        Assert.Contains("data-naslno='" & row("NA_SLNO").ToString & "'><span class='DClass'>" & entered & "</span>", browser.Html)
        Assert.Contains("<span id=""EntryDate"">" & entered & "</span>", browser.Html)
    End Sub

    <Fact>
    Public Sub ReopenPutsEveryStoredValueBack()
        ' One browser saves and a fresh one reopens, so every value has to come back from the
        ' stored row.
        Dim ptNo = SaveFilled(New Browser(_host))

        Dim browser As New Browser(_host)
        browser.Open(Host.CareDeskEntryQuery(ptNo))
        ' Each posted value returns unchanged, so stored codes map back to what was posted, for
        ' example MODE_ARRIVAL O back to btnlArrivalMode 5 and Y back to "0" or "on".
        For Each field In Filled
            Assert.True(field.Value = browser.Field(field.Key), field.Key & ": " & browser.Field(field.Key))
        Next
        ' Rows loaded from data are numbered from ctl01 in both repeaters; the pain row shows the
        ' posted description "Dull" alongside code 2.
        Assert.Equal({"1", "Left knee", "6", "Hourly", "2 days", "2", "Dull", "Calf", "PR2", "Injection IM"},
                     {"hdnPainSlno", "hdnPainLocation", "hdnPainIntensity", "hdnPainFrequency", "hdnPainDuration", "hidPainCharacter", "hidPainCharDesc", "hdnRadiation"}.Select(Function(f) browser.Field("RptrPainAssess$ctl01$" & f)).
                        Concat({"hdnProccode", "hdnProcDesc"}.Select(Function(f) browser.Field("rptrProcedures$ctl01$" & f))))
        ' Reopening a saved assessment opens it in edit mode, 1.
        Assert.Equal("1", browser.Field("hdnPageMode"))
    End Sub

    <Fact>
    Public Sub EditAndSaveAgainUpdatesTheSameAssessment()
        Dim ptNo = SaveFilled(New Browser(_host))
        ' The serial is kept to prove that the second save updates this row rather than adding
        ' another.
        Dim naSlno = Assessments(ptNo).Rows(0)("NA_SLNO")

        Dim browser As New Browser(_host)
        browser.Open(Host.CareDeskEntryQuery(ptNo))
        ' PR3 is added next to the reloaded PR2.
        browser.AddRow("rptrProcedures", New Dictionary(Of String, String) From {{"hidFooterProcedure", "PR3"}, {"hidFooterProcedureDesc", "Nebulisation"}})
        Assert.DoesNotContain("ShowError(", browser.Html)
        ' chkAngry is set to Nothing to untick the box, which stores N. The middle functionality
        ' row gets its first score, and GCS changes from 13 to 15.
        browser.PostBack("btnSave", New Dictionary(Of String, String) From {{"txtNurseNote", "Settled"}, {"btnlArrivalMode", "2"},
            {"chkAngry", Nothing}, {"gvPeadiacAssess$ctl03$ddlScore", "4"}, {"txtGCS", "15"}})
        Assert.Contains("ShowError('Info','Data Saved')", browser.Html)

        Dim row = Assessments(ptNo).Rows.Cast(Of DataRow).Single
        ' Still one row with the same serial: arrival index 2 is stored as S, and GCS is read back
        ' as a Long.
        Assert.Equal({naSlno, "Settled", "S", "N", 15L}, {row("NA_SLNO"), row("NURSE_NOTES"), row("MODE_ARRIVAL"), row("ANGRY"), row("NEURO_GCS")})
        browser.Open(Host.CareDeskEntryQuery(ptNo))
        ' After reopening, the unticked box has no value, and both procedures appear in the order
        ' they were added.
        Assert.Equal({"Settled", "2", Nothing, "4", "15", "PR2", "PR3"},
                     {"txtNurseNote", "btnlArrivalMode", "chkAngry", "gvPeadiacAssess$ctl03$ddlScore", "txtGCS", "rptrProcedures$ctl01$hdnProccode", "rptrProcedures$ctl02$hdnProccode"}.Select(Function(f) browser.Field(f)))
        ' Scoring ctl03 adds the middle category as NF_SLNO 2, while 1 and 3 keep their scores 3
        ' and 1.
        Assert.Equal("1,3;2,4;3,1", Rows("SELECT NF_SLNO, NF_SCORE FROM NurseAssessFunctionality WHERE NA_SLNO = ? ORDER BY NF_SLNO", naSlno))
    End Sub

    <Fact>
    Public Sub SaveWithoutNurseNoteOrPatientStoresNothing()
        Dim browser As New Browser(_host)
        Dim ptNo = Host.NewVisit()
        browser.Open("Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1")
        ' Posting no fields leaves the nurse note empty, so the save only warns.
        browser.PostBack("btnSave", Nothing)
        Assert.Contains("ShowError('Warning','Please add nursing notes')", browser.Html)
        Assert.Equal(0, Assessments(ptNo).Rows.Count)

        ' The total count is compared because an empty patient number leaves nothing to filter on.
        Dim count = SqliteHelper.GetValue("SELECT COUNT(*) FROM NurseAssessment")
        browser.Open("Pt_No=&VisitNo=V1&DoCode=D1")
        browser.PostBack("btnSave", New Dictionary(Of String, String) From {{"txtNurseNote", "No patient"}})
        ' Without a patient number the save reports an error and stores no row.
        Assert.Contains("ShowError('Error','Unable to save nurse notes')", browser.Html)
        Assert.Equal(count, SqliteHelper.GetValue("SELECT COUNT(*) FROM NurseAssessment"))
    End Sub

    <Fact>
    Public Sub BlockAssessmentEditLetsOnlyTheWriterSave()
        Dim writer As New Browser(_host)
        Dim ptNo = Host.NewVisit()
        writer.Open("Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1")
        writer.PostBack("btnSave", New Dictionary(Of String, String) From {{"txtNurseNote", "Written by NURSE1"}})
        ' Editing is blocked for H1, the hospital these browsers open under, and the Finally block
        ' turns it off again for the rest of the shared collection.
        Host.Execute("UPDATE CareDeskSettings SET BlockAssessmentEdit = 1 WHERE HO_CODE = 'H1'")
        Try
            Dim other As New Browser(_host, "NURSE2")
            other.Open("Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1")
            ' Another user sees Save disabled on an assessment they did not write.
            Assert.Matches("<input [^>]*name=""btnSave""[^>]*disabled=""disabled""", other.Html)

            writer.Open("Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1")
            ' The writer of the assessment is not blocked and can save.
            Assert.DoesNotMatch("<input [^>]*name=""btnSave""[^>]*disabled=""disabled""", writer.Html)
            writer.PostBack("btnSave", New Dictionary(Of String, String) From {{"txtNurseNote", "Edited by NURSE1"}})
            Assert.Contains("ShowError('Info','Data Saved')", writer.Html)
            ' The writer's save updated the one existing row instead of adding a second.
            Assert.Equal("Edited by NURSE1", Assessments(ptNo).Rows.Cast(Of DataRow).Single()("NURSE_NOTES"))
        Finally
            Host.Execute("UPDATE CareDeskSettings SET BlockAssessmentEdit = 0 WHERE HO_CODE = 'H1'")
        End Try
    End Sub
End Class
