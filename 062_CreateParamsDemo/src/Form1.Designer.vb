Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	Friend WithEvents ExButton1 As ExButton.ExButton

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.Container

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Private Sub InitializeComponent()
		Me.ExButton1 = New ExButton.ExButton
		Me.SuspendLayout()
		'
		'ExButton1
		'
		Me.ExButton1.Location = New System.Drawing.Point(96, 80)
		Me.ExButton1.Name = "ExButton1"
		Me.ExButton1.Size = New System.Drawing.Size(166, 158)
		Me.ExButton1.TabIndex = 0
		Me.ExButton1.Text = "ExButton1"
		'
		'Form1
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
		Me.ClientSize = New System.Drawing.Size(338, 318)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ExButton1})
		Me.Name = "Form1"
		Me.Text = "CreateParams Demo"
		Me.ResumeLayout(False)

	End Sub

End Class
