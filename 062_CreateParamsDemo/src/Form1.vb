Option Strict On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
	End Sub

	Public Shared Sub Main()
		' Runs the message loop until this window closes, then returns.
		Application.Run(New Form1)
	End Sub

End Class
