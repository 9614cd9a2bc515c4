Imports CreateParamsDemo
Imports Xunit

Public Class CreateParamsDemoTests

    <Fact>
    Public Sub ExButtonGetsACaptionAndARaisedEdge()
        Using f As New Form1
            f.Show()
            Dim b = f.ExButton1
            ' The frame takes room on every side, the title bar more at the top.
            Assert.InRange(b.Width - b.ClientSize.Width, 1, 20)
            Assert.True(b.Height - b.ClientSize.Height > b.Width - b.ClientSize.Width)
        End Using
    End Sub

End Class
