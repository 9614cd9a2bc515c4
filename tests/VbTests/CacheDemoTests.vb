Imports System.Net
Imports Xunit

''' <summary>
''' Both pages read a Jet database through OleDb, which Mono does not implement: each page serves up
''' to that call, and the error page shows it was reached from the page's own code.
''' </summary>
Public Class CacheDemoTests
    Implements IClassFixture(Of CacheDemoTests.Server)

    Public Class Server
        Inherits WebServer
        Public Sub New()
            MyBase.New("009_CacheDemo", 8009)
        End Sub
    End Class

    Private ReadOnly Web As Server

    Public Sub New(ByVal web As Server)
        Me.Web = web
    End Sub

    <Theory>
    <InlineData("WebForm1.aspx", "CacheDemo.WebForm1.GetDataTable")>
    <InlineData("CodeDatabase.aspx", "CacheDemo.CodeDatabase.GetConnection")>
    Public Sub PageRunsUpToItsOleDbCall(ByVal page As String, ByVal caller As String)
        Dim answer = Web.Send(page)
        Assert.Equal(HttpStatusCode.InternalServerError, answer.Status)
        Assert.Contains("OleDb is not implemented", answer.Body)
        Assert.Contains(caller, answer.Body)
    End Sub

    <Fact>
    Public Sub WebForm1PostbackStillAnswersAfterManyOleDbFailures()
        ' Each CodeDatabase request leaves a half-made OleDbConnection whose finalizer throws; a
        ' garbage collection runs them, and the server must go on.
        For i = 1 To 30
            Web.Send("CodeDatabase.aspx")
        Next
        For i = 1 To 5
            Dim answer = Web.Send("WebForm1.aspx", "__EVENTTARGET=&__EVENTARGUMENT=")
            Assert.Equal(HttpStatusCode.OK, answer.Status)
            Assert.Contains("Unordered List", answer.Body)
        Next
    End Sub

End Class
