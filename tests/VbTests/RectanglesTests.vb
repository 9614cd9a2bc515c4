Imports Rectangles
Imports Xunit

Public Class RectanglesTests

    ''' <summary>
    ''' ARGB integers of the six pen colours, so each pixel can be checked with one Contains call.
    ''' </summary>
    Private Shared ReadOnly PenColors As Integer() = {Color.AliceBlue, Color.Red, Color.Bisque, Color.Blue, Color.Plum, Color.DarkGoldenrod}.Select(Function(c) c.ToArgb()).ToArray()

    ''' <summary>Counts the pixels of the pens' colours that the screen shows in the form's client area.</summary>
    Private Shared Function PenPixels(ByVal f As Form1) As Integer
        Dim area = f.RectangleToScreen(f.ClientRectangle)
        Using shot As New Bitmap(area.Width, area.Height), g = Graphics.FromImage(shot)
            ' Reads what the screen shows, so the form must be on top and already painted. That is
            ' why the test calls BringToFront and DoEvents first.
            g.CopyFromScreen(area.Location, Point.Empty, area.Size)
            Dim count = 0
            For x = 0 To area.Width - 1
                For y = 0 To area.Height - 1
                    If PenColors.Contains(shot.GetPixel(x, y).ToArgb()) Then count += 1
                Next
            Next
            Return count
        End Using
    End Function

    <Fact>
    Public Sub DemoRectanglesDrawsRectanglesOnTheWindow()
        Using f As New Form1
            f.Show()
            f.BringToFront()
            Application.DoEvents()
            ' The item is expected on F5 before it is clicked.
            Assert.Equal(Shortcut.F5, f.MenuItem4.Shortcut)
            f.MenuItem4.PerformClick()
            Assert.True(PenPixels(f) > 0)
        End Using
    End Sub

    <Fact>
    Public Sub HelpAboutShowsTheAboutText()
        Using f As New Form1
            f.Show()
            Assert.Equal({"Rectangles Demo" & vbCrLf & "Copyright (c) 2001. Sam Example." & vbCrLf & "Visual Basic.NET Unleased"},
                         Dialogs.Answer(AddressOf f.MenuItem6.PerformClick))
        End Using
    End Sub

    <Fact>
    Public Sub MainShowsTheFormUntilFileExit()
        Dim shown As Form1 = Nothing
        ' Main runs its own message loop and blocks until that loop ends. The timer ticks on that
        ' loop every 100 ms, finds the open Form1 and clicks File/Exit, which lets Main return.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       shown = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                                       If shown IsNot Nothing Then shown.MenuItem2.PerformClick()
                                   End Sub
            timer.Start()
            Form1.Main()
        End Using
        Assert.True(shown.IsDisposed)
    End Sub

    ''' <summary>
    ''' The board is 600 × 504 in 6 segments, so each cell is 600 / 6 = 100 wide and 504 / 6 = 84
    ''' high. A full row is 600 × 84 and a full column is 100 × 504.
    ''' </summary>
    <Theory>
    <InlineData(3, 6, 300, 168, 100, 84)>
    <InlineData(4, 6, 0, 336, 600, 84)>
    <InlineData(5, 6, 500, 0, 100, 504)>
    Public Sub RandomRectangleIsACellARowOrAColumn(ByVal index As Integer, ByVal segments As Integer, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
        ' Index 3 is a cell (row 3 / 2 rounded to 2, column 3); 4 a row; 5 a column.
        Assert.Equal(New Rectangle(x, y, w, h), Rects.RandomRectangle(New Rectangle(0, 0, 600, 504), index, segments))
    End Sub

End Class
