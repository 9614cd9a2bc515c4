Imports Xunit

Public Class GenerateILTests

    <Fact>
    Public Sub TestShowsTheTextOfTheEmittedType()
        Using form As New GenerateIL.Form1()
            form.Show()
            ' The emitted type's text is the only box Button1's click shows.
            Assert.Equal({"Its a brave new world!"}, Dialogs.Answer(Sub() form.Button1.PerformClick()))
        End Using
    End Sub

End Class
