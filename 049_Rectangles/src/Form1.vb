''' <summary>
''' Main window whose menu commands exit, show the About text, or draw random rectangles directly
''' onto the form. For drawing, Rects picks a row, column or cell of the client area and RandomPens
''' picks each outline's colour.
''' </summary>
Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    <STAThread()> Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MenuItem2.Click
        Application.Exit()
    End Sub

    Shared Function GetAboutText() As String
        Return "Rectangles Demo" & vbCrLf & _
           "Copyright (c) 2001. Sam Example." & vbCrLf & _
           "Visual Basic.NET Unleased"
    End Function

    Private Sub MenuItem6_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MenuItem6.Click
        MsgBox(GetAboutText, MsgBoxStyle.Information, "About Rectangles")
    End Sub

    Private Function RandomPens() As Pen
        Microsoft.VisualBasic.Randomize()
        ' Rnd returns a value in [0, 1), so the product lies in [0, 6) and each unit-wide band
        ' selects one of six pens.
        Select Case Microsoft.VisualBasic.Rnd() * 6
            Case Is < 1
                Return Pens.AliceBlue
            Case Is < 2
                Return Pens.Red
            Case Is < 3
                Return Pens.Bisque()
            Case Is < 4
                Return Pens.Blue()
            Case Is < 5
                Return Pens.Plum
            Case Else
                Return Pens.DarkGoldenrod
        End Select
    End Function

    Private Sub MenuItem4_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim Gr As Graphics = CreateGraphics()
        ' Repainting first clears the rectangles drawn by an earlier click.
        Refresh()
        Dim I As Integer

        For I = 0 To 25
            Randomize()
            ' J runs from 0 to 100, so Segments = J + 1 is at least 1 and the index CInt(Rnd() *
            ' J) never exceeds Segments - 1.
            Dim J As Integer = CInt(Rnd() * 100)
            Gr.DrawRectangle(RandomPens(), Rects.RandomRectangle( _
              ClientRectangle, CInt(Rnd() * J), J + 1))
        Next I
        Gr.Dispose()

    End Sub
End Class
