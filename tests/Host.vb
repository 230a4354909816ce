Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The page served by the README's start command (start.sh) on 127.0.0.1, with a folder and
''' database of its own (port: NURSENOTES_TEST_PORT, default 8190). SqliteHelper points at that
''' database, so a test can add the records it needs.
''' </summary>
Public Class Host
    Implements IDisposable

    Public Shared ReadOnly Repo As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    Public ReadOnly BaseUrl As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("NURSENOTES_TEST_PORT"), "8190") & "/"
    Public ReadOnly RunFolder As String = Path.Combine(Path.GetTempPath(), "nursenotes-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly _start As Process

    Public Sub New()
        Dim info As New ProcessStartInfo("bash", "-c ""exec ./start.sh > '" & RunFolder & ".log' 2>&1""") With {.UseShellExecute = False, .WorkingDirectory = Repo}
        info.EnvironmentVariables("NURSENOTES_PORT") = New Uri(BaseUrl).Port.ToString
        info.EnvironmentVariables("NURSENOTES_RUN") = RunFolder
        _start = Process.Start(info)
        Dim deadline = Now.AddMinutes(3)
        Using client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
            Do
                Thread.Sleep(1000)
                Try
                    If client.GetAsync(BaseUrl & "SignIn.ashx?ReturnUrl=/").Result.StatusCode = HttpStatusCode.Redirect Then Exit Do
                Catch ex As AggregateException
                End Try
            Loop Until Now > deadline OrElse _start.HasExited
        End Using
        SqliteHelper.ConnectionString = "Data Source=" & Path.Combine(RunFolder, "webroot", "App_Data", "caredesk.db")
    End Sub

    Public Shared Sub Execute(sql As String, ParamArray values() As Object)
        Using connection = SqliteHelper.Open()
            SqliteHelper.Command(connection, sql, values).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Adds a patient with a visit of doctor D1 (and a next of kin for it when kinNo is given); returns the patient number.</summary>
    Public Shared Function NewVisit(Optional kinNo As String = Nothing) As String
        Dim ptNo = "T" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Execute("INSERT INTO Patient VALUES (?, 'Test Patient', '9700000000')", ptNo)
        Execute("INSERT INTO Visit VALUES (?, 'V1', '2026-12-01 09:00:00', 'OPT', 'D1')", ptNo)
        If kinNo IsNot Nothing Then Execute("INSERT INTO PatientKin VALUES (?, 'V1', 'Test Kin', ?)", ptNo, kinNo)
        Return ptNo
    End Function

    ''' <summary>The page's query for visit V1 of the patient, opened from the care desk (EntryFrom=CA).</summary>
    Public Shared Function CareDeskEntryQuery(ptNo As String) As String
        Return "Pt_No=" & ptNo & "&VisitNo=V1&DoCode=D1&EntryFrom=CA"
    End Function

    Public ReadOnly Property LogText As String
        Get
            Dim file = Path.Combine(RunFolder, "webroot", "App_Data", "nursenotes.log")
            Return If(IO.File.Exists(file), IO.File.ReadAllText(file), "")
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("kill", _start.Id.ToString).WaitForExit()
        _start.WaitForExit(20000)
        Directory.Delete(RunFolder, True)
    End Sub
End Class

<CollectionDefinition("Host")>
Public Class HostCollection
    Implements ICollectionFixture(Of Host)
End Class

''' <summary>A signed-in user's browser: opens the page and posts its form back as the page's scripts do.</summary>
Public Class Browser
    Private ReadOnly _client As HttpClient
    Private _url As String
    Public Html As String

    Public Sub New(host As Host, Optional userCode As String = "NURSE1", Optional hoCode As String = "H1")
        _client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer}) With {.BaseAddress = New Uri(host.BaseUrl)}
        _client.GetAsync("SignIn.ashx?UserName=Nurse&UserCode=" & userCode & "&HoCode=" & hoCode & "&ReturnUrl=/").Wait()
    End Sub

    Public Sub Open(query As String)
        _url = "CareDesk/NurseNotesGeneral.aspx?" & query
        Read(_client.GetAsync(_url).Result)
    End Sub

    ''' <summary>Posts the form with its current fields, changed by fields (Nothing removes one), and eventTarget.</summary>
    Public Sub PostBack(eventTarget As String, Optional fields As Dictionary(Of String, String) = Nothing)
        Dim form = Me.Fields()
        form("__EVENTTARGET") = eventTarget
        For Each change In If(fields, New Dictionary(Of String, String))
            If change.Value Is Nothing Then form.Remove(change.Key) Else form(change.Key) = change.Value
        Next
        Read(_client.PostAsync(_url, New FormUrlEncodedContent(form)).Result)
    End Sub

    ''' <summary>Posts a repeater's footer (RptrPainAssess or rptrProcedures) with these footer fields and its Add button.</summary>
    Public Sub AddRow(repeater As String, fields As Dictionary(Of String, String))
        Dim footer = Regex.Match(Html, "name=""(" & repeater & "\$ctl\d+\$)DietListingImagebtnAdd""").Groups(1).Value
        Dim form = fields.ToDictionary(Function(f) footer & f.Key, Function(f) f.Value)
        form(footer & "DietListingImagebtnAdd.x") = "4"
        form(footer & "DietListingImagebtnAdd.y") = "4"
        PostBack("", form)
    End Sub

    Private Sub Read(response As HttpResponseMessage)
        Html = response.Content.ReadAsStringAsync().Result
        Assert.True(response.StatusCode = HttpStatusCode.OK, Html)
    End Sub

    ''' <summary>The fields the form would post: inputs (checked boxes only), selects and text areas.</summary>
    Public Function Fields() As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim attributes As New Dictionary(Of String, String)
            For Each attribute As Match In Regex.Matches(input.Value, "([\w:-]+)=""([^""]*)""")
                If Not attributes.ContainsKey(attribute.Groups(1).Value.ToLower) Then attributes(attribute.Groups(1).Value.ToLower) = WebUtility.HtmlDecode(attribute.Groups(2).Value)
            Next
            Dim type = If(attributes.ContainsKey("type"), attributes("type"), "text")
            If Not attributes.ContainsKey("name") OrElse {"submit", "button", "image"}.Contains(type) Then Continue For
            If ({"checkbox", "radio"}.Contains(type) AndAlso Not attributes.ContainsKey("checked")) Then Continue For
            form(attributes("name")) = If(attributes.ContainsKey("value"), attributes("value"), If({"checkbox", "radio"}.Contains(type), "on", ""))
        Next
        For Each list As Match In Regex.Matches(Html, "<select\b[^>]*name=""([^""]*)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim options = Regex.Matches(list.Groups(2).Value, "<option([^>]*)value=""([^""]*)""").Cast(Of Match).ToList
            Dim chosen = If(options.FirstOrDefault(Function(o) o.Groups(1).Value.Contains("selected")), options.FirstOrDefault)
            If chosen IsNot Nothing Then form(list.Groups(1).Value) = WebUtility.HtmlDecode(chosen.Groups(2).Value)
        Next
        For Each area As Match In Regex.Matches(Html, "<textarea\b[^>]*name=""([^""]*)""[^>]*>(.*?)</textarea>", RegexOptions.Singleline)
            form(area.Groups(1).Value) = WebUtility.HtmlDecode(area.Groups(2).Value.TrimStart(vbCr, vbLf))
        Next
        Return form
    End Function

    ''' <summary>The value a field would post, or Nothing (an unticked box).</summary>
    Public Function Field(name As String) As String
        Dim value As String = Nothing
        Fields().TryGetValue(name, value)
        Return value
    End Function
End Class
