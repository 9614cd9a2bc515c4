Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.Container

    Private WithEvents button7 As System.Windows.Forms.Button
    Private WithEvents button6 As System.Windows.Forms.Button
    Private WithEvents button4 As System.Windows.Forms.Button
    Private WithEvents button1 As System.Windows.Forms.Button
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents button5 As System.Windows.Forms.Button
    Private WithEvents button3 As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.button1 = New System.Windows.Forms.Button
        Me.button4 = New System.Windows.Forms.Button
        Me.button6 = New System.Windows.Forms.Button
        Me.button5 = New System.Windows.Forms.Button
        Me.button2 = New System.Windows.Forms.Button
        Me.button3 = New System.Windows.Forms.Button
        Me.button7 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'button1
        '
        Me.button1.Location = New System.Drawing.Point(16, 52)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(136, 23)
        Me.button1.TabIndex = 0
        Me.button1.Text = "Call Test"
        '
        'button4
        '
        Me.button4.Location = New System.Drawing.Point(16, 16)
        Me.button4.Name = "button4"
        Me.button4.Size = New System.Drawing.Size(136, 23)
        Me.button4.TabIndex = 3
        Me.button4.Text = "Declare Variables"
        '
        'button6
        '
        Me.button6.Location = New System.Drawing.Point(16, 196)
        Me.button6.Name = "button6"
        Me.button6.Size = New System.Drawing.Size(136, 23)
        Me.button6.TabIndex = 2
        Me.button6.Text = "Conversion Test"
        '
        'button5
        '
        Me.button5.Location = New System.Drawing.Point(16, 160)
        Me.button5.Name = "button5"
        Me.button5.Size = New System.Drawing.Size(136, 23)
        Me.button5.TabIndex = 2
        Me.button5.Text = "Operator Test"
        '
        'button2
        '
        Me.button2.Location = New System.Drawing.Point(16, 88)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(136, 23)
        Me.button2.TabIndex = 1
        Me.button2.Text = "MembersOf"
        '
        'button3
        '
        Me.button3.Location = New System.Drawing.Point(16, 124)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(136, 23)
        Me.button3.TabIndex = 2
        Me.button3.Text = "ArrayList"
        '
        'button7
        '
        Me.button7.Location = New System.Drawing.Point(16, 232)
        Me.button7.Name = "button7"
        Me.button7.Size = New System.Drawing.Size(136, 23)
        Me.button7.TabIndex = 4
        Me.button7.Text = "Block Scope"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(292, 268)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.button7, Me.button6, Me.button5, Me.button4, Me.button3, Me.button2, Me.button1})
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub

End Class
