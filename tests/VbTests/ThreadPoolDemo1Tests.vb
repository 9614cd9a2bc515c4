Imports Xunit

Public Class ThreadPoolDemo1Tests

    <Fact>
    Public Sub TheTitleShowsTheTimeFromAPoolThread()
        Using form As New ThreadPoolDemo1.Form1()
            form.Show()
            ' Messages are pumped until the title leaves its default "Form1", so the pool thread's
            ' update to the form can run.
            Assert.True(MessagePump.PumpUntil(Function() form.Text <> "Form1"), "the title was not updated")
            ' The title must parse as a date from 5 s before now to 1 s after.
            Assert.InRange(Date.Parse(form.Text), Now.AddSeconds(-5), Now.AddSeconds(1))
        End Using
    End Sub

End Class
