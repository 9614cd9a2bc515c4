Imports Xunit

Public Class MessageFilterTests

    ''' <summary>
    ''' The form is built inside Dialogs.Answer because its constructor shows a box; the variable is
    ''' assigned in the lambda so the form can be returned.
    ''' </summary>
    Private Shared Function Create() As MessageFilter.Form1
        Dim form As MessageFilter.Form1 = Nothing
        ' Adding the dynamic button shows its name.
        Assert.Equal({"DynamicButton"}, Dialogs.Answer(Sub() form = New MessageFilter.Form1()))
        Return form
    End Function

    <Fact>
    Public Sub TheFormLogsTheMessagesItFilters()
        Using form = Create()
            Try
                ' A message loop runs the filters: show the form modally until Dialogs closes it.
                Dialogs.Answer(Sub() form.ShowDialog())
            Finally
                ' The form filters messages for the whole application, so it is removed even when
                ' the test fails. Otherwise a disposed form would go on filtering later tests'
                ' messages.
                Application.RemoveMessageFilter(form)
            End Try
            Dim log = form.RichTextBox1.Text
            ' The log opens with the text box's own name, and at least one logged message follows.
            Assert.StartsWith("RichTextBox1", log)
            Assert.Contains("msg=", log)
        End Using
    End Sub

    <Fact>
    Public Sub TheDynamicButtonShowsItsMessage()
        Using form = Create()
            Try
                form.Show()
                ' Finds the button the constructor added, by its name.
                Dim button = form.Controls("DynamicButton")
                Assert.Equal({"Dynamic Button Clicked"}, Dialogs.Answer(Sub() CType(button, Button).PerformClick()))
            Finally
                Application.RemoveMessageFilter(form)
            End Try
        End Using
    End Sub

End Class
