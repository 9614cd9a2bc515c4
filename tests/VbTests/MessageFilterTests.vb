Imports Xunit

Public Class MessageFilterTests

    <Fact>
    Public Sub TheFormLogsTheMessagesItFilters()
        Using form As New MessageFilter.Form1()
            Try
                ' A message loop runs the filters: show the form modally until Dialogs closes it.
                Dialogs.Answer(Sub() form.ShowDialog())
            Finally
                Application.RemoveMessageFilter(form)
            End Try
            Dim log = form.RichTextBox1.Text
            Assert.StartsWith("RichTextBox1", log)
            Assert.Contains("msg=", log)
        End Using
    End Sub

End Class
