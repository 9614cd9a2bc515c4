''' <summary>
''' Splits a rectangle into Segments equal strips and returns one of them. VerticalRectangle gives a
''' row, HorizontalRectangle gives a column, and RectangleSector applies both to give a cell. The
''' New* helpers turn the index into edges as a fraction of the size, so RandomRectangle can choose
''' any of these shapes from a single index.
''' </summary>
Public Class Rects
    Public Shared Function RandomRectangle(ByVal Rect As System.Drawing.Rectangle, _
           ByVal Index As Integer, _
           ByVal Segments As Integer) As System.Drawing.Rectangle
        ' Indexes divisible by 3 give a cell. Other even indexes give a row, and the odd ones give
        ' a column. For example, Index 4 gives 4 Mod 3 = 1, so no cell, and 4 is even, so it gives a row.
        Select Case (Index Mod 3)
            Case 0
                ' Index / 2 is a Double passed to an Integer parameter, so it rounds to even:
                ' Index 3 gives row 2 and Index 9 gives row 4.
                Return RectangleSector(Rect, Index, Index / 2, Segments)
        End Select
        If (Index Mod 2 = 0) Then
            Return VerticalRectangle(Rect, Index, Segments)
        End If
        Return HorizontalRectangle(Rect, Index, Segments)
    End Function

    Public Shared Function RectangleSector(ByVal Rect As System.Drawing.Rectangle, _
            ByVal X As Integer, _
            ByVal Y As Integer, _
            ByVal Segments As Integer) As System.Drawing.Rectangle
        Dim R As Rectangle
        ' Narrowing to row Y first and then cutting that row into columns yields cell (X, Y).
        R = VerticalRectangle(Rect, Y, Segments)
        R = HorizontalRectangle(R, X, Segments)
        Return R
    End Function

    Public Shared Function VerticalRectangle(ByVal Rect As System.Drawing.Rectangle, _
        ByVal Index As Integer, _
        ByVal Segments As Integer) As System.Drawing.Rectangle
        Return Rectangle.FromLTRB(Rect.Left, _
            NewTop(Rect, Index, Segments), _
            Rect.Right, NewBottom(Rect, Index, Segments))
    End Function

    Public Shared Function HorizontalRectangle(ByVal Rect As System.Drawing.Rectangle, _
        ByVal Index As Integer, _
        ByVal Segments As Integer) As System.Drawing.Rectangle
        Return Rectangle.FromLTRB(NewLeft(Rect, Index, Segments), _
           Rect.Top, NewRight(Rect, Index, Segments), Rect.Bottom)
    End Function

    Public Shared Function NewTop(ByVal Rect As System.Drawing.Rectangle, _
          ByVal Index As Integer, _
          ByVal Segments As Integer) As Integer
        ' Index / Segments is floating-point, so Height 300, Segments 4 and Index 1 put the top at
        ' Top + 75; the sum is rounded to Integer.
        Return Rect.Top + Index / Segments * Rect.Height
    End Function

    Public Shared Function NewBottom(ByVal Rect As System.Drawing.Rectangle, _
        ByVal Index As Integer, _
        ByVal Segments As Integer) As Integer
        Return NewTop(Rect, Index, Segments) + Rect.Height / Segments
    End Function

    Public Shared Function NewLeft(ByVal Rect As System.Drawing.Rectangle, _
      ByVal Index As Integer, _
      ByVal Segments As Integer) As Integer
        Return Rect.Left + Index / Segments * Rect.Width
    End Function

    Public Shared Function NewRight(ByVal Rect As System.Drawing.Rectangle, _
        ByVal Index As Integer, _
        ByVal Segments As Integer) As Integer
        ' With Width 400, Segments 4 and Index 3, the left edge is Left + 300 and the right edge
        ' is Left + 400.
        Return NewLeft(Rect, Index, Segments) + Rect.Width / Segments
    End Function

End Class
