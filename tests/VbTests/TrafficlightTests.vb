Imports Xunit

Public Class TrafficlightTests

    ''' <summary>The colour the form paints at a point of its client area.</summary>
    Private Shared Function Colour(ByVal form As Form, ByVal x As Integer, ByVal y As Integer) As Color
        Using picture As New Bitmap(form.ClientSize.Width, form.ClientSize.Height)
            form.DrawToBitmap(picture, New Rectangle(Point.Empty, picture.Size))
            Return Color.FromArgb(picture.GetPixel(x, y).ToArgb())
        End Using
    End Function

    <Fact>
    Public Sub SignalsStepGreenYellowRedOnTheirOwnThreads()
        Using form As New Trafficlight.Form1()
            ' Load makes the first signal, then the second 1.75 s later; each starts green.
            form.Show()
            ' Light centres: red (60, 60), yellow (60, 160), green (60, 260); the second signal is 110 to the right.
            Assert.Equal(Color.Green.ToArgb(), Colour(form, 60, 260).ToArgb())
            Assert.Equal(Color.Gray.ToArgb(), Colour(form, 60, 160).ToArgb())
            Assert.Equal(Color.Green.ToArgb(), Colour(form, 170, 260).ToArgb())
            ' Green lasts 5 s, yellow 1 s.
            Assert.True(MessagePump.PumpUntil(Function() Colour(form, 60, 160).ToArgb() = Color.Yellow.ToArgb(), 8000), "no yellow")
            Assert.Equal(Color.Gray.ToArgb(), Colour(form, 60, 260).ToArgb())
            Assert.True(MessagePump.PumpUntil(Function() Colour(form, 60, 60).ToArgb() = Color.Red.ToArgb(), 3000), "no red")
            Assert.Equal(Color.Gray.ToArgb(), Colour(form, 60, 160).ToArgb())
            form.Close()
        End Using
    End Sub

End Class
