' Shows two traffic signals side by side on a form. Load creates both and waits 1750 ms between
' them, so their cycles run out of step. Each signal's change event redraws only that signal.
' Paint redraws both, and Closed disposes both to stop their cycle threads.
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Threading

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    Private Signal As Signal
    Private Signal2 As Signal

	''' <summary>
	''' Windows Forms requires a single-threaded apartment on the thread that runs the form.
	''' </summary>
	<STAThread()> _
	Public Shared Sub Main()
		Application.Run(New Form1())
	End Sub

	Public Sub New()
		' The Me.InitializeComponent call is required for Windows Forms designer support.
		Me.InitializeComponent()

	End Sub


    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Me.Signal.Draw(e.Graphics)
        Signal2.Draw(e.Graphics)

    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Signal = New Signal(New Rectangle(10, 10, 100, 300))
        AddHandler Me.Signal.OnChange, New Signal.OnChangeEventHandler(AddressOf OnChange)

        ' This delay holds up the second signal's start, so its lamp changes lag the first
        ' signal's by about 1750 ms.
        System.Threading.Thread.Sleep(1750)
        Signal2 = New Signal(New Rectangle(120, 10, 100, 300))
        AddHandler Signal2.OnChange, New Signal.OnChangeEventHandler(AddressOf OnChange)

    End Sub
    Private Sub OnChange(ByVal sender As Object, ByVal e As EventArgs)


        ' The handler runs on the signal's background thread, and the Using block disposes the
        ' Graphics once drawing is done.
        Using g As Graphics = CreateGraphics()
            CType(sender, Signal).Draw(g)
        End Using

    End Sub

    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Me.Signal.Dispose()
        Signal2.Dispose()
    End Sub
End Class
