''' <summary>
''' Shows a form that reads an integer from a text box on a button click and uses a Range object to
''' report whether it lies between 0 and 100 inclusive.
''' </summary>
Public Class Form1
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

	Function WithinRange(ByVal Target As Integer, ByVal Low As Integer, ByVal High As Integer) As Boolean
		' Both bounds count as inside, so Target equal to Low or High gives True, for example (5,
		' 5, 10).
		Return (Low <= Target) And (Target <= High)
	End Function

	Function WithinRange2(ByVal Target As Integer, ByVal ARange As Range)
		Return (ARange.Low <= Target) And (Target <= ARange.High)
	End Function


	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		Dim ARange As New Range(0, 100)
		' CInt raises an exception when the text box holds something that is not a number, before
		' any message appears.
		MsgBox("0 <= " & TextBox1.Text & " <= 100 is " & _
		ARange.WithinRange(CInt(TextBox1.Text)).ToString)
	End Sub

	Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

	End Sub
End Class
