' Shows five dice in a row. On each button click it rolls them all in parallel on the thread pool,
' waits on Dice.Done, then writes the total of their values into the title bar. Paint redraws
' every die at its current value.
Imports System.Timers
Imports System.Drawing
Imports System.Runtime.CompilerServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <STAThread()> _
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1())
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Upper bound 4 gives five dice; Form1_Load spaces them 54 pixels apart, a 50-pixel face plus
    ''' a 4-pixel gap, so the last starts at x = 216.
    ''' </summary>
    Dim FDice As Dice() = New Dice(4) {}

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        For i = 0 To FDice.Length - 1
            FDice(i) = New Dice(New Rectangle(54 * i, 10, 50, 50), Color.Ivory)
        Next
    End Sub

    Private Sub Score()
        Dim i As Integer
        Dim TotalScore As Integer

        For i = 0 To FDice.Length - 1
            TotalScore = TotalScore + FDice(i).Value
        Next
        Me.Text = String.Format("Scored: {0}", TotalScore)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RollDice()
        Score()
    End Sub

    Private Sub RollDice()
        Dim i As Integer
        For i = 0 To FDice.Length - 1
            ' Each work item gets its own Graphics, which Roll disposes when it finishes.
            System.Threading.ThreadPool.QueueUserWorkItem(AddressOf FDice(i).Roll, Me.CreateGraphics())
        Next
        Dice.Done.WaitOne()
    End Sub

    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim i As Integer
        For i = 0 To FDice.Length - 1
            FDice(i).Draw(e.Graphics)
        Next
    End Sub
End Class
