Imports System.IO

''' <summary>The business layer's rules, against a new database made from src/schema.sql and stubs/data.sql.</summary>
Public Class BusinessLayerTests
    Implements IDisposable
    Private ReadOnly _bll As New CareDeskBLL
    ''' <summary>
    ''' Field initializers run before the constructor body, so this keeps the connection string that
    ''' was in force before the constructor swaps in the temporary database.
    ''' </summary>
    Private ReadOnly _hostDatabase As String = SqliteHelper.ConnectionString
    Private ReadOnly _genFun As New GenFunction

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts on its own temp-file
    ''' database filled from the two scripts.
    ''' </summary>
    Public Sub New()
        Dim file = Path.GetTempFileName()
        SqliteHelper.ConnectionString = "Data Source=" & file
        ' The src and stubs folders are looked for four folders up from the test binaries' folder.
        Dim repo = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..")
        Using connection = SqliteHelper.Open()
            ' Both scripts run as one parameterless command; the empty array adds no parameters.
            SqliteHelper.Command(connection, IO.File.ReadAllText(Path.Combine(repo, "src", "schema.sql")) & IO.File.ReadAllText(Path.Combine(repo, "stubs", "data.sql")), {}).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Points SqliteHelper back at the database it had (the host's, for the page tests).</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' ConnectionString is shared, so without this the Host-collection tests would keep using
        ' this class's temp database.
        SqliteHelper.ConnectionString = _hostDatabase
    End Sub

    ''' <summary>A new assessment as FillCareDeskDTO builds it for patient P1002, visit V1.</summary>
    Private Function NewAssessment(note As String) As CareDeskdto
        ' PageMode, NACode and NASlno of "0" make the save insert a new assessment; the first test
        ' reuses this dto with PageMode "1" to edit.
        Dim dto As New CareDeskdto With {.PageMode = "0", .NACode = "0", .NASlno = "0", .PatientNo = "P1002", .VisltSlNo = "V1",
            .DocCode = "D2", .UserCode = "NURSE1", .MultiHospitalCode = "H1", .NurseNotes = note, .TubeFrequency = "4 hourly",
            .VISIT_HOURS = "Y", .Opn_No_People = "3", .ModeofArrival = "W", .NEURO_GCS = 14}
        ' ENT_DATE is filled by reference; the date test shows that Now's default string is read
        ' despite the dd/MM/yyyy format and is cut to whole seconds.
        _genFun.ConvertToDate(DateTime.Now.ToString, dto.ENT_DATE, "dd/MM/yyyy")
        dto.lstNursePain.Add(New NurseAssesPain With {.NpSlno = 1, .NpLocation = "Knee", .NpIntensity = "6", .NpFrequency = "Daily", .NpDuration = "2 days", .NCHCode = "2", .NPRadiation = "None"})
        dto.lstNurseAssessFun.Add(New NurseAssesFunctionality With {.NFSlno = 2, .NCCode = "2", .NFScore = 3, .NFDesc = "Walks with help"})
        dto.lstNurseProcedure.Add(New NurseProcedures With {.NProc_SLNO = 1, .NProc_PDCode = "PR1", .NProc_PTNO = "P1002", .NProc_NACode = "0"})
        Return dto
    End Function

    <Fact>
    Public Sub SavedAssessmentComesBackAndSavingInMode1ChangesIt()
        Dim dto = NewAssessment("Stable")
        Assert.True(_bll.SaveCareDeskNurseNotes(dto))

        Dim notes = _bll.GetNurseNotes("P1002", "V1", "")
        Assert.Equal(1, notes.Rows.Count)
        Dim naSlno = CInt(notes.Rows(0)("NA_SLNO"))
        Assert.Equal("NURSE1", _bll.GetNurseNotesOnDate("P1002", "V1", CStr(naSlno)))
        ' An empty direction looks the assessment up by its entry date and serial number.
        Dim saved = _bll.LoadPrevNextAsssessments(CDate(notes.Rows(0)("ENT_DATE")), naSlno, "", "P1002", "D2", "").Rows(0)
        Assert.Equal("Stable", saved("NURSE_NOTES"))
        Assert.Equal("4 hourly", saved("TUVE_FREQ"))
        Assert.Equal("Y", saved("NAC_VisitWithIn42TO75"))
        Assert.Equal("W", saved("MODE_ARRIVAL"))
        ' SQLite hands integers back as Long, so the "3" set as a string reads back as 3L.
        Assert.Equal(3L, saved("OPN_NO_PEOPLE"))
        ' No triage date is set on the dto, and SqliteHelper writes an unset Date as NULL.
        Assert.True(IsDBNull(saved("TRIAGE_DATE")))
        Dim pain = _bll.GetPainAssessments(naSlno).Rows(0)
        Assert.Equal({"Knee", "6", "Dull"}, {pain("NP_location"), pain("NP_INTENSITY").ToString, pain("NP_CHARDESC")})
        Assert.Equal("3", _bll.GetPeadiacAssess(naSlno, "", "P1002", "D2").Rows(0)("NF_SCORE").ToString)
        Assert.Equal("Dressing", _bll.GetNurseProc(naSlno).Rows(0)("PDC_DESC"))

        ' Editing in mode "1" needs the saved NA_CODE and NA_SLNO; the emptied pain list and the
        ' changed procedure code check that child rows are replaced, not merged.
        Dim edit = NewAssessment("Improving")
        edit.PageMode = "1"
        edit.NACode = saved("NA_CODE").ToString
        edit.NASlno = naSlno.ToString
        edit.lstNurseProcedure(0).NProc_PDCode = "PR3"
        edit.lstNursePain.Clear()
        Assert.True(_bll.SaveCareDeskNurseNotes(edit))

        notes = _bll.GetNurseNotes("P1002", "V1", "")
        Assert.Equal(1, notes.Rows.Count)
        Assert.Equal("Improving", _bll.LoadPrevNextAsssessments(CDate(notes.Rows(0)("ENT_DATE")), naSlno, "", "P1002", "D2", "").Rows(0)("NURSE_NOTES"))
        Assert.Equal(0, _bll.GetPainAssessments(naSlno).Rows.Count)
        Assert.Equal("Nebulisation", _bll.GetNurseProc(naSlno).Rows(0)("PDC_DESC"))
    End Sub

    <Fact>
    Public Sub Mode1WithoutSuchAssessmentStoresNothing()
        Dim dto = NewAssessment("Stable")
        dto.PageMode = "1"
        dto.NASlno = ""
        ' Mode "1" with no serial number finds nothing to update, so the save reports False and
        ' inserts nothing.
        Assert.False(_bll.SaveCareDeskNurseNotes(dto))
        Assert.Equal(0, _bll.GetNurseNotes("P1002", "V1", "").Rows.Count)
    End Sub

    <Fact>
    Public Sub PreviousTakesThePatientsLatestAssessment()
        Assert.True(_bll.SaveCareDeskNurseNotes(NewAssessment("First")))
        Dim second = NewAssessment("Second")
        ' A minute later makes the second assessment the patient's latest, which "Previous" must
        ' pick.
        second.ENT_DATE = second.ENT_DATE.AddMinutes(1)
        Assert.True(_bll.SaveCareDeskNurseNotes(second))

        ' With "Previous", MinValue and 0 still yield the latest assessment.
        Assert.Equal("Second", _bll.LoadPrevNextAsssessments(Date.MinValue, 0, "Previous", "P1002", "D2", "").Rows(0)("NURSE_NOTES"))
        Assert.Equal(1, _bll.GetPeadiacAssess(0, "Previous", "P1002", "D2").Rows.Count)
        Dim latest = _bll.GetNurseNotes("P1002", "V1", "").Rows(0)
        Assert.Equal("Second", _bll.LoadPrevNextAsssessments(CDate(latest("ENT_DATE")), CInt(latest("NA_SLNO")), "", "P1002", "D2", "").Rows(0)("NURSE_NOTES"))
    End Sub

    <Fact>
    Public Sub ConvertToDateReadsEachFormatThePagePasses()
        Dim value As Date
        ' dd/MM reads 05/03 as 5 March, and hh with tt turns 02 PM into 14:00.
        _genFun.ConvertToDate("05/03/2026", value, "dd/MM/yyyy")
        Assert.Equal(New Date(2026, 3, 5), value)
        _genFun.ConvertToDate("05/03/2026 02:15:30 PM", value, "dd/MM/yyyy hh:mm:ss tt")
        Assert.Equal(New Date(2026, 3, 5, 14, 15, 30), value)
        Dim now = DateTime.Now
        _genFun.ConvertToDate(now.ToString, value, "dd/MM/yyyy")
        ' Now's default string has no fractions of a second, so the expected value drops them:
        ' Ticks Mod TicksPerSecond is the sub-second part.
        Assert.Equal(now.AddTicks(-(now.Ticks Mod TimeSpan.TicksPerSecond)), value)
        _genFun.ConvertToDate("", value, "dd/MM/yyyy")
        ' After an empty string, the test expects the same second-truncated time again.
        Assert.Equal(now.AddTicks(-(now.Ticks Mod TimeSpan.TicksPerSecond)), value)
        Assert.Equal("05/03/2026 02:15:30 PM", _genFun.GetDateString(New Date(2026, 3, 5, 14, 15, 30), "dd/MM/yyyy hh:mm:ss tt"))
    End Sub
End Class
