Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' xUnit builds one Server for the class and hands it to the constructor, so every test in the
''' class talks to the same running site.
''' </summary>
Public Class HelloAspDotNetTests
    Implements IClassFixture(Of HelloAspDotNetTests.Server)

    Public Class Server
        Inherits WebServer
        Public Sub New()
            MyBase.New("052_HelloAspDotNet", 8052)
        End Sub
    End Class

    Private ReadOnly Web As Server

    Public Sub New(ByVal web As Server)
        Me.Web = web
    End Sub

    <Fact>
    Public Sub Button1PostsBackAndTheAnswerStartsWithTheGreeting()
        Dim page = Web.Send("WebForm1.aspx")
        Assert.Equal(HttpStatusCode.OK, page.Status)
        Assert.DoesNotContain("Hello", page.Body)
        Dim form = ""
        ' A postback is accepted only with the page's hidden state fields. Each value is taken
        ' from the GET response by the regex, escaped, and joined with "&", and Button1=Button
        ' then names the button pressed.
        For Each field In {"__VIEWSTATE", "__EVENTVALIDATION"}
            form &= field & "=" & Uri.EscapeDataString(Regex.Match(page.Body, "id=""" & field & """ value=""([^""]*)""").Groups(1).Value) & "&"
        Next
        Dim answer = Web.Send("WebForm1.aspx", form & "Button1=Button")
        Assert.Equal(HttpStatusCode.OK, answer.Status)
        ' The POST answer writes the greeting ahead of the page's own markup.
        Assert.StartsWith("POST: Hello ASP.NET World!<html>", answer.Body)
    End Sub

End Class
