Imports System.IO
Imports System.Reflection
Imports DrawingDemo
Imports Xunit

Public Class DrawingDemoTests

    ''' <summary>Runs the control's paint code on a bitmap of its client size.</summary>
    Private Shared Function Paint(ByVal c As Control) As Bitmap
        Dim shot As New Bitmap(c.ClientSize.Width, c.ClientSize.Height)
        Using g = Graphics.FromImage(shot)
            ' OnPaint is protected, so it is reached by reflection. Calling it with a Graphics on
            ' the bitmap runs the control's paint code into memory, so the result doesn't depend
            ' on the window being on top or visible on screen.
            GetType(Control).GetMethod("OnPaint", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {New PaintEventArgs(g, c.ClientRectangle)})
        End Using
        Return shot
    End Function

    Private Shared Function Count(ByVal shot As Bitmap, ByVal area As Rectangle, ByVal c As Color) As Integer
        ' Compares ARGB integers, so any colour with the same value matches. The area must lie
        ' inside the bitmap or GetPixel throws. Every pixel costs one GetPixel call; the text
        ' rectangle below is 200 × 40 = 8000 calls.
        Return (From x In Enumerable.Range(area.Left, area.Width) From y In Enumerable.Range(area.Top, area.Height) Where shot.GetPixel(x, y).ToArgb() = c.ToArgb()).Count()
    End Function

    <Fact>
    Public Sub PickingABrushAndAPenDrawsWithThem()
        Using f As New Form1
            f.Show()
            Assert.Equal(GetType(Brushes).GetProperties().Length, f.ComboBox1.Items.Count)
            Assert.Equal(GetType(Pens).GetProperties().Length, f.ComboBox2.Items.Count)
            ' The regions where the picked brush's text and the picked pen's ellipse are expected.
            Dim text As New Rectangle(378, 24, 200, 40), ellipse As New Rectangle(378, 80, 201, 61)
            Using shot = Paint(f)
                ' With nothing selected neither colour may appear here, so the positive counts
                ' after the selections can only come from the chosen brush and pen.
                Assert.Equal(0, Count(shot, text, Color.Red) + Count(shot, ellipse, Color.Blue))
            End Using
            f.ComboBox1.SelectedItem = "Red"
            f.ComboBox2.SelectedItem = "Blue"
            Using shot = Paint(f)
                Assert.True(Count(shot, text, Color.Red) > 0)
                Assert.True(Count(shot, ellipse, Color.Blue) > 0)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ThePanelDrawsTheSameFanEachTime()
        Using f As New Form1
            f.Show()
            ' Paints the panel twice and saves each picture as BMP bytes. Comparing the two arrays
            ' byte for byte fails if any part of the drawing changes between paints.
            Dim images = Enumerable.Range(0, 2).Select(Function(i)
                                                           Using shot = Paint(f.Panel1), bytes As New MemoryStream
                                                               shot.Save(bytes, Imaging.ImageFormat.Bmp)
                                                               Return bytes.ToArray()
                                                           End Using
                                                       End Function).ToArray()
            Assert.Equal(images(0), images(1))
            Using shot = Paint(f.Panel1)
                ' 36 centred ellipses, 10 to 350 wide and 300 high.
                Assert.True(Count(shot, New Rectangle(0, 0, f.Panel1.Width, 320), Color.Blue) > 1000)
                ' The fan must leave the leftmost 160 columns free of blue, which shows the
                ' ellipses are centred rather than drawn from the panel's left edge.
                Assert.Equal(0, Count(shot, New Rectangle(0, 0, 160, 320), Color.Blue))
            End Using
        End Using
    End Sub

End Class
