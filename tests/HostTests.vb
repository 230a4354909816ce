''' <summary>The page in its host: sign-in, then the page for a patient visit.</summary>
<Collection("Host")>
Public Class HostTests
    Private ReadOnly _host As Host

    Public Sub New(host As Host)
        _host = host
    End Sub

    <Fact>
    Public Sub SignedInNurseGetsThePageWithTheKinNumber()
        Dim browser As New Browser(_host)
        browser.Open("Pt_No=P1001&VisitNo=V2&DoCode=D1")
        Assert.Contains("<form method=""post"" action=""NurseNotesGeneral.aspx?Pt_No=P1001&amp;VisitNo=V2&amp;DoCode=D1"" id=""GenNurseNotes"">", browser.Html)
        Assert.Equal("9811111111", browser.Field("txt_KinMobile"))
    End Sub
End Class
