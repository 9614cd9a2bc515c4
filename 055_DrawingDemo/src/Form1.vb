Imports System.Reflection

Public Class Form1

    Public Sub New()
        MyBase.New()

        '    This call is required by the Windows Form Designer.
        InitializeComponent()

        '    Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Only names are stored, because GetBrush and GetPen later turn the selected name back into a
    ''' colour with Color.FromName.
    ''' </summary>
    Private Sub InitializeBrushList()
        Dim cnt As Integer
        Dim Properties() As PropertyInfo
        ' Get the public properties of the 
        ' System.Drawing.Brushes class
        Properties = GetType(System.Drawing.Brushes).GetProperties

        For cnt = 0 To Properties.Length - 1
            ComboBox1.Items.Add(Properties(cnt).Name)
        Next

    End Sub
    Private Sub InitializePenList()
        Dim cnt As Integer
        Dim Properties() As PropertyInfo
        ' Get the public properties of the 
        ' System.Drawing.Pens class
        Properties = GetType(System.Drawing.Pens).GetProperties

        For cnt = 0 To Properties.Length - 1
            ComboBox2.Items.Add(Properties(cnt).Name)
        Next

    End Sub

    Private Sub Initialize()
        InitializeBrushList()
        InitializePenList()
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Initialize()
    End Sub
    ''' <summary>
    ''' Places the text 10 pixels to the right of ComboBox1, level with the top of Label1.
    ''' </summary>
    Private Function GetLeft() As Single
        Return ComboBox1.Left + ComboBox1.Width + 10
    End Function
    Private Function GetTop() As Single
        Return Label1.Top
    End Function
    Private Function GetBrush() As System.Drawing.Brush
        Return New System.Drawing.SolidBrush(Drawing.Color.FromName(ComboBox1.Text))
    End Function
    Private Function GetText() As String
        Return ComboBox1.Text
    End Function
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Me.Invalidate()
    End Sub

    Private Sub DrawBrush(ByVal Graphic As Graphics)
        ' Using disposes the font and the brush after each paint, since GetBrush creates a new
        ' brush on every call.
        Using TextFont As New Font("Garamond", 16, FontStyle.Italic Or FontStyle.Bold), _
              TextBrush As System.Drawing.Brush = GetBrush()
            Graphic.DrawString( _
                GetText(), _
                TextFont, _
                TextBrush, _
                GetLeft(), _
                GetTop())
        End Using
    End Sub


    Private Function GetPen() As System.Drawing.Pen
        Return New Pen(System.Drawing.Color.FromName(ComboBox2.Text), 2)
    End Function

    Private Sub DrawPen(ByVal Graphic As Graphics)
        Using EllipsePen As System.Drawing.Pen = GetPen()
            Graphic.DrawEllipse( _
                         EllipsePen, _
                         New RectangleF(ComboBox2.Left + ComboBox2.Width + 10, _
                                        ComboBox2.Top, 200, 60))
        End Using
    End Sub

    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' In Visual Basic a string compared with Nothing is treated as empty, so a blank box skips
        ' drawing.
        If GetText() <> Nothing Then
            DrawBrush(e.Graphics)
        End If
        If ComboBox2.Text <> Nothing Then
            DrawPen(e.Graphics)
        End If

    End Sub


    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Me.Invalidate()
    End Sub


    Private Function NextRect( _
                            Optional ByVal Max As Integer = 36 _
                            ) As RectangleF
        ' X keeps its value between calls, so each call advances it by one and wraps it to 0 at
        ' Max. With Max 36, X runs 1 to 35 and then 0.
        Static X As Integer = 0
        X += 1
        If X >= Max Then
            X = 0
        End If
        ' For a panel width of 400 and X of 5, this gives a rectangle 50 wide with its left edge
        ' at 175.
        Return New RectangleF( _
            (Panel1.ClientRectangle.Width - (X * 10)) / 2, 10, X * 10, 300)
    End Function

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        Dim Y As Integer
        ' Thirty-six calls make one full cycle of X, so every paint draws the same set of widths.
        For Y = 1 To 36
            e.Graphics.DrawEllipse( _
                System.Drawing.Pens.Blue, _
                NextRect(36))
        Next
    End Sub

    ''' <summary>
    ''' The ellipse positions depend on the panel width, so the panel is repainted whenever it is
    ''' resized.
    ''' </summary>
    Private Sub Panel1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Resize
        Me.Panel1.Invalidate()
    End Sub
End Class
