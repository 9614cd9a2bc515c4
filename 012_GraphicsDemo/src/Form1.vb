' Draws one demo figure at a time on the form. Each menu click passes a drawing routine to
' PerformDraw, which repaints the form, gets a temporary Graphics, runs the routine and disposes
' of the Graphics. Only the shadowed caption drawn in the Paint handler is redrawn on repaint, so
' a menu drawing is erased by the next refresh. NextRect keeps a static counter between calls, so
' successive arcs widen. DrawBezier and Reverse build GraphicsPath objects and work from their
' PathPoints arrays.
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class Form1

''' <summary>
''' Lets each menu handler hand its routine to PerformDraw, which owns the Graphics lifetime.
''' </summary>
Private Delegate Sub Draw(ByVal G As Graphics)

<STAThread()> _
Public Shared Sub Main()
   Application.Run(new Form1())
End Sub

Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
   Application.Exit
End Sub

Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
   PerformDraw(AddressOf DrawRectangle)
End Sub

Private Sub PerformDraw(ByVal DrawProc As Draw)
     ' Refresh repaints at once, erasing the previous figure and redrawing the Paint caption;
     ' without it new figures would pile on old ones.
     Me.Refresh()
   Dim G As Graphics = Me.CreateGraphics
   Try
      DrawProc(G)
   Finally
      G.Dispose()
   End Try
End Sub

Private Sub DrawRectangle(ByVal G As Graphics)
   G.DrawRectangle(Pens.Red, 10, 10, 100, 50)
   G.DrawRectangle(Pens.Blue, New Rectangle(15, 15, 90, 40))
End Sub

Private Sub DrawEllipse(ByVal G As Graphics)
   G.DrawEllipse(Pens.Blue, 10, 10, 100, 50)
   G.DrawEllipse(Pens.Red, New Rectangle(15, 15, 90, 40))
End Sub

Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
   PerformDraw(AddressOf DrawEllipse)
End Sub

Private Sub DrawArc(ByVal G As Graphics)
   Dim I As Integer
   ' Each of the 36 passes takes the next rectangle from NextRect, so widths run 10, 20 … 360, all
   ' 300 high, and each arc spans 180 degrees starting at 0.
   For I = 1 To 36
      G.DrawArc(Pens.Red, NextRect(36), 0, 180)
   Next I
End Sub

Private Function GetCenteredRect(ByVal Count As Integer) As RectangleF
   Return New RectangleF( _
      (ClientRectangle.Width - Count * 10) / 2, _
      10, _
      Count * 10, _
      300)
End Function

Private Function NextRect(Optional ByVal Max As Integer = 36) As RectangleF
   ' The static value outlives each call; on reaching Max it restarts, so with 36 calls per
   ' DrawArc every run yields counts 1 to 36.
   Static I As Integer = 0
   If I >= Max Then
      I = 0
   End If
   I += 1
   Return GetCenteredRect(I)
End Function

Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
   PerformDraw(AddressOf DrawArc)
End Sub

Private Sub DrawText(ByVal G As Graphics)
   ' The relative path is resolved against the current working directory.
   Dim IMG As New Bitmap("../../Images/VBNET.jpg")
   Dim TB As New TextureBrush(IMG)
   Dim F As New Font("Garamond", 50, FontStyle.Bold, GraphicsUnit.Pixel, 0)
   G.DrawString("UNLEASHED", F, TB, 10, 10)
End Sub

Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
   PerformDraw(AddressOf DrawText)
End Sub


Private Sub DrawIcon(ByVal G As Graphics)
   G.DrawIcon(Icon, 10, 10)
End Sub

Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
   PerformDraw(AddressOf DrawIcon)
End Sub

Private Function GetPath() As GraphicsPath
   Dim P As New GraphicsPath
   P.AddString("GOTDOTNET.COM", _
      New FontFamily("Garamond"), FontStyle.Bold, 40, New PointF(10, 10), New StringFormat(StringFormatFlags.DirectionVertical))
   Return P
End Function

Private Sub DrawPath(ByVal G As Graphics)
   G.DrawPath(Pens.DarkGoldenrod, GetPath)
End Sub

Private Sub MenuItem9_Click(ByVal sender As System.Object,ByVal e As System.EventArgs) Handles MenuItem9.Click
   PerformDraw(AddressOf DrawPath)
End Sub

Private Sub ShadowText(ByVal G As Graphics, ByVal Text As String, ByVal X As Integer, ByVal Y As Integer)
   ' The silver copy is drawn 3 pixels up and left first so the black text lands on top as a
   ' shadow.
   G.DrawString(Text, New Font("Times New Roman", 16, FontStyle.Bold), _
      Brushes.Silver, X - 3, Y - 3)
   G.DrawString(Text, New Font("Times New Roman", 16, FontStyle.Bold), _
      Brushes.Black, X, Y)
End Sub

Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
   ' Placed 50 pixels above the client bottom, so it follows resizes.
   ShadowText(e.Graphics, "GOTDOTNET", 11, ClientRectangle.Height - 50)
End Sub

Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
   BackColor = Color.FromName("PapayaWhip")
End Sub

Private Sub DrawPolygon(ByVal G As Graphics)
   Dim P(4) As Point
   P(0) = New Point(10, 30)
   P(1) = New Point(100, 10)
   P(2) = New Point(150, 75)
   P(3) = New Point(100, 150)
   P(4) = New Point(10, 130)
   G.DrawPolygon(Pens.Purple, P)
End Sub

Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
   PerformDraw(AddressOf DrawPolygon)
End Sub

Private Sub DrawPie(ByVal G As Graphics)
   Dim R As New Rectangle(50, 50, 125, 150)
   Dim TB As New TextureBrush(Icon.ToBitmap)
   G.FillPie(TB, R, 0, 90)
   G.DrawPie(Pens.Black, R, 0, 270)
End Sub

Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
   PerformDraw(AddressOf DrawPie)
End Sub

Private Function GetAdjustedCount(ByVal Size As Integer) As Integer
   ' Steps Size down to the nearest value of the form 4 + 3n, the point count DrawBeziers accepts;
   ' 11 becomes 10.
   While ((Size - 4) Mod 3 <> 0)
      Size -= 1
   End While
   Return Size
End Function

Private Function GetAdjustedCount(ByVal Source() As PointF) As Integer
   ' Passes the upper bound rather than the length, so the result never exceeds the source length
   ' and Array.Copy stays in range.
   Return GetAdjustedCount(Source.GetUpperBound(0))
End Function

Private Sub CopyPoints(ByVal Source() As PointF, ByRef Target() As PointF)
   ' ByRef lets the ReDim replace the caller's array.
   ReDim Target(GetAdjustedCount(Source) - 1)
   Array.Copy(Source, Target, Target.Length)
End Sub

Private Function GetRegisteredMarkPath() As GraphicsPath
   Dim P As New GraphicsPath
   P.AddString(Chr(174), FontFamily.GenericSerif, FontStyle.Bold, 100, _
      New PointF(50, 50), StringFormat.GenericDefault)
   Return P
End Function

Private Sub DrawBezier(ByVal G As Graphics)
   Dim P As GraphicsPath = GetRegisteredMarkPath()
   Dim M As New Matrix
   M.Scale(2, 2)
   ' The inverted scale-by-2 matrix halves the path's size.
   M.Invert()
   P.Transform(M)
   ' Widen replaces the path with the outline of the pen's stroke, changing its points.
   P.Widen(Pens.Coral)
   Dim AP() As PointF
   CopyPoints(P.PathPoints, AP)
   G.DrawBeziers(Pens.Red, AP)
End Sub

Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
   PerformDraw(AddressOf DrawBezier)
End Sub

Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
   PerformDraw(AddressOf Reverse)
End Sub

Private Sub Reverse(ByVal G As Graphics)
   Dim P As New GraphicsPath
   P.AddLine(New Point(0, 0), New Point(100, 100))
   P.AddEllipse(100, 100, 200, 250)
   P.AddArc(300, 250, 100, 100, 0, 90)
   ' Lists the points in a column at X 20, then the reversed order at X 150, rows 20 pixels apart.
   DrawPoints(G, P.PathPoints, 20)
   P.Reverse()
   DrawPoints(G, P.PathPoints, 150)
End Sub

Private Sub DrawPoints(ByVal G As Graphics, ByVal Points() As PointF, ByVal Offset As Integer)
   Dim I As Integer
   Dim Y As Integer = 20
   Dim F As New Font("Arial", 8)
   For I = 0 To Points.Length - 1
      G.DrawString(Points(I).X.ToString & ", " & Points(I).Y.ToString, F, Brushes.Black, Offset, Y)
      Y += 20
   Next
End Sub

End Class
