Imports ShapedForm
Imports Xunit

Public Class ShapedFormTests

    ''' <summary>
    ''' Each row is a point and whether the shaped Region keeps it. The Region is read after Show,
    ''' so it is the one the form set up by then.
    ''' </summary>
    <Theory>
    <InlineData(7, 205, True)>
    <InlineData(100, 230, False)>
    <InlineData(100, 290, True)>
    Public Sub TheWindowIsShapedAsAFace(ByVal x As Integer, ByVal y As Integer, ByVal inside As Boolean)
        ' Outline ring, eyes, nose and lips; the face between them and all around is cut away.
        Using f As New Form1
            f.Show()
            Assert.Equal(inside, f.Region.IsVisible(x, y))
        End Using
    End Sub

    <Fact>
    Public Sub MainShowsTheFormUntilQuitOnItsContextMenu()
        Dim shown As Form1 = Nothing
        ' The timer ticks on the UI thread inside Form1.Main's message loop. On each 100 ms tick
        ' it looks for the open form and clicks its "&Quit" item, which lets Main return.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       shown = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                                       If shown IsNot Nothing Then shown.ContextMenu.MenuItems.Cast(Of MenuItem)().Single(Function(m) m.Text = "&Quit").PerformClick()
                                   End Sub
            timer.Start()
            Form1.Main()
        End Using
        ' If Main returned without the form ever appearing, shown is still Nothing and this line
        ' throws.
        Assert.True(shown.IsDisposed)
    End Sub

End Class
