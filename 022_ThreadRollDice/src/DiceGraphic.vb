' Paints a die face: a filled, outlined square, then black dots placed on a three-by-three grid
' inside it. Draw picks the dot cells for the face value through GetRects, which turns grid
' coordinates into pixel rectangles with GetRectangle and GetDotSize. DrawDots then shrinks and
' fills each one.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Public Class DiceGraphic
    Public Shared Sub Draw(ByVal Graphic As Graphics, ByVal Value As Integer, _
        ByVal Rect As Rectangle, ByVal Color As Color)
        Using FillBrush As New SolidBrush(Color)
            Graphic.FillRectangle(FillBrush, Rect)
        End Using
        Graphic.DrawRectangle(Pens.Black, Rect)
        DrawDots(Graphic, GetRects(Value, Rect))
    End Sub

    Private Shared Function GetRects(ByVal Value As Integer, _
        ByVal Rect As Rectangle) As Rectangle()
        ' Builds all six layouts and picks entry Value - 1, so a value outside 1 to 6 throws
        ' IndexOutOfRangeException. Y grows downward, so cell (0,2) is bottom-left and (2,0) is
        ' top-right.
        Return ( _
            New Rectangle()() { _
                New Rectangle() {GetRectangle(Rect, 1, 1)}, _
                New Rectangle() {GetRectangle(Rect, 0, 2), GetRectangle(Rect, 2, 0)}, _
                New Rectangle() {GetRectangle(Rect, 0, 2), GetRectangle(Rect, 1, 1), GetRectangle(Rect, 2, 0)}, _
                New Rectangle() {GetRectangle(Rect, 0, 0), GetRectangle(Rect, 0, 2), GetRectangle(Rect, 2, 0), GetRectangle(Rect, 2, 2)}, _
                New Rectangle() {GetRectangle(Rect, 0, 0), GetRectangle(Rect, 1, 1), GetRectangle(Rect, 0, 2), GetRectangle(Rect, 2, 0), GetRectangle(Rect, 2, 2)}, _
                New Rectangle() {GetRectangle(Rect, 0, 0), GetRectangle(Rect, 0, 1), GetRectangle(Rect, 0, 2), GetRectangle(Rect, 2, 0), GetRectangle(Rect, 2, 1), GetRectangle(Rect, 2, 2)} _
            }(Value - 1))
    End Function

    Protected Shared Function GetRectangle(ByVal Rect As Rectangle, _
        ByVal X As Integer, ByVal Y As Integer) As Rectangle

        ' The / operator divides as Double and CType rounds to nearest: for a 50-pixel square at
        ' the origin, column 1 starts at 16.67 → 17 and column 2 at 33.33 → 33.
        Return New Rectangle( _
            CType(Rect.X + Rect.Width * X / 3, Integer), _
            CType(Rect.Y + Rect.Height * Y / 3, Integer), _
            GetDotSize(Rect).Width, GetDotSize(Rect).Height)
    End Function

    Protected Shared Function GetDotSize(ByVal Rect As Rectangle) As Size
        Return New Size(CType(Rect.Width / 3, Integer), CType(Rect.Height / 3, Integer))
    End Function

    Private Shared Sub DrawDot(ByVal Graphic As Graphics, ByVal Rect As Rectangle)
        Graphic.SmoothingMode = SmoothingMode.AntiAlias
        ' Rectangle is a structure passed ByVal, so this shrinks only the local copy: a 17-by-17
        ' cell becomes an 11-by-11 dot inset 3 pixels per side.
        Rect.Inflate(-3, -3)
        Graphic.FillEllipse(Brushes.Black, Rect)
    End Sub

    Private Shared Sub DrawDots(ByVal Graphic As Graphics, ByVal Rects As Rectangle())
        Dim i As Integer
        For i = 0 To Rects.Length - 1
            DrawDot(Graphic, Rects(i))
        Next
    End Sub
End Class
