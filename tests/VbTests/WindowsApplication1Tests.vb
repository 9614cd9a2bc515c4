Imports System.IO
Imports Xunit

Public Class WindowsApplication1Tests
    Implements IDisposable

    Private ReadOnly Form As New WindowsApplication1.Form1()
    Private Messages As List(Of String)

    Public Sub New()
        ' Load writes the date and time demo to Debug before any click.
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub

    ''' <summary>Clicks the button; returns its Debug output, lines joined by |, and keeps its messages.</summary>
    Private Function Click(ByVal button As String) As String
        Dim log As New StringWriter()
        Dim listener As New TextWriterTraceListener(log)
        Trace.Listeners.Add(listener)
        Try
            Messages = Dialogs.Answer(Sub() CType(Form.Controls(button), Button).PerformClick())
        Finally
            Trace.Listeners.Remove(listener)
        End Try
        Return log.ToString().TrimEnd().Replace(vbCrLf, "|").Replace(vbLf, "|")
    End Function

    <Fact>
    Public Sub CallTestShowsBothTestsThenTheStrictModeOverflow()
        ' TestStrictMode narrows a Long beyond the Integer range, which throws; the click shows the overflow.
        Click("button1")
        Assert.Equal({"String", "Module2", New OverflowException().Message}, Messages)
    End Sub

    <Theory>
    <InlineData("button3", "4", "")>
    <InlineData("button4", "Some More Text", "")>
    <InlineData("button5", "10|3.33333333333333", "")>
    <InlineData("button7", "", "100")>
    Public Sub ButtonsWriteAndShow(ByVal button As String, ByVal output As String, ByVal shown As String)
        Assert.Equal(output, Click(button))
        Assert.Equal(shown, String.Join("|", Messages))
    End Sub

    <Fact>
    Public Sub MembersOf()
        Assert.Equal("System.Int32|2147483647|2147483647|1|True|100000|4|False|True", Click("button2"))
        Assert.Equal({"4".GetHashCode().ToString(), "9"}, Messages)
    End Sub

    <Fact>
    Public Sub ConversionTestPopsTheStack()
        Assert.Equal(String.Join("|", Enumerable.Range(65, 38)), Click("button6"))
    End Sub

End Class
