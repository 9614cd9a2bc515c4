Imports DescriptionAttributeDemo
Imports TestEffectsLabel
Imports Xunit

Public Class TestEffectsLabelTests

    <Fact>
    Public Sub ShowsTwoShadowedLabels()
        Using f As New Form1
            f.Show()
            Dim labels = f.Controls.OfType(Of EffectsLabel)().ToArray()
            ' The texts are sorted, so the test does not depend on the order in which the labels
            ' sit in Controls.
            Assert.Equal({"Caldemex VB.NET Unleashed", "Shadow Label with <DescriptionAttribute>"}, labels.Select(Function(l) l.Text).OrderBy(Function(t) t))
            ' The label Load adds: white text over its black shadow, sized to the text.
            Dim added = labels.Single(Function(l) l.AutoSize)
            Using shot As New Bitmap(added.Width, added.Height)
                added.DrawToBitmap(shot, New Rectangle(Point.Empty, shot.Size))
                ' Every pixel's ARGB value is collected, so both colours only need to appear
                ' somewhere. The check holds whatever the font or text position.
                Dim colors = (From x In Enumerable.Range(0, shot.Width) From y In Enumerable.Range(0, shot.Height) Select shot.GetPixel(x, y).ToArgb()).ToList()
                Assert.Contains(Color.Black.ToArgb(), colors)
                Assert.Contains(Color.White.ToArgb(), colors)
            End Using
        End Using
    End Sub

End Class
