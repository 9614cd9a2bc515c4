Partial Public Class Form1
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonDisplay As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonPower As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents VolumeDown As System.Windows.Forms.Button
    Friend WithEvents VolumeUp As System.Windows.Forms.Button
    Friend WithEvents ChannelDown As System.Windows.Forms.Button
    Friend WithEvents UpChannel As System.Windows.Forms.Button
    Friend WithEvents Tube As AxMediaPlayer.AxMediaPlayer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button0 As System.Windows.Forms.Button

    'Required by the Windows Form Designer: a television (Tube, the player) beside its remote
    '(Panel2, with Power, the digit buttons 0-9, Display, and volume and channel up/down).
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Tube = New AxMediaPlayer.AxMediaPlayer
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ButtonPower = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button0 = New System.Windows.Forms.Button
        Me.ButtonDisplay = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.VolumeUp = New System.Windows.Forms.Button
        Me.VolumeDown = New System.Windows.Forms.Button
        Me.UpChannel = New System.Windows.Forms.Button
        Me.ChannelDown = New System.Windows.Forms.Button
        CType(Me.Tube, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tube
        '
        Me.Tube.Location = New System.Drawing.Point(8, 8)
        Me.Tube.Name = "Tube"
        Me.Tube.Size = New System.Drawing.Size(384, 312)
        Me.Tube.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DimGray
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButtonPower, Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Button5, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Button0, Me.ButtonDisplay, Me.Label1, Me.Label2, Me.VolumeUp, Me.VolumeDown, Me.UpChannel, Me.ChannelDown})
        Me.Panel2.Location = New System.Drawing.Point(400, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(172, 312)
        Me.Panel2.TabIndex = 1
        '
        'ButtonPower
        '
        Me.ButtonPower.Location = New System.Drawing.Point(10, 10)
        Me.ButtonPower.Name = "ButtonPower"
        Me.ButtonPower.Size = New System.Drawing.Size(148, 28)
        Me.ButtonPower.TabIndex = 0
        Me.ButtonPower.ForeColor = System.Drawing.Color.LightCoral
        Me.ButtonPower.Text = "Power"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(10, 48)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(44, 28)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(62, 48)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(44, 28)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "2"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(114, 48)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(44, 28)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "3"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(10, 80)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(44, 28)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "4"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(62, 80)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(44, 28)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "5"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(114, 80)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(44, 28)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "6"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(10, 112)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(44, 28)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "7"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(62, 112)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(44, 28)
        Me.Button8.TabIndex = 8
        Me.Button8.Text = "8"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(114, 112)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(44, 28)
        Me.Button9.TabIndex = 9
        Me.Button9.Text = "9"
        '
        'Button0
        '
        Me.Button0.Location = New System.Drawing.Point(62, 144)
        Me.Button0.Name = "Button0"
        Me.Button0.Size = New System.Drawing.Size(44, 28)
        Me.Button0.TabIndex = 10
        Me.Button0.Text = "0"
        '
        'ButtonDisplay
        '
        Me.ButtonDisplay.Location = New System.Drawing.Point(10, 182)
        Me.ButtonDisplay.Name = "ButtonDisplay"
        Me.ButtonDisplay.Size = New System.Drawing.Size(148, 28)
        Me.ButtonDisplay.TabIndex = 11
        Me.ButtonDisplay.Text = "Display"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 218)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Text = "Volume"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(88, 218)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Text = "Channel"
        '
        'VolumeUp
        '
        Me.VolumeUp.Location = New System.Drawing.Point(10, 238)
        Me.VolumeUp.Name = "VolumeUp"
        Me.VolumeUp.Size = New System.Drawing.Size(70, 28)
        Me.VolumeUp.TabIndex = 14
        Me.VolumeUp.Text = "+"
        '
        'VolumeDown
        '
        Me.VolumeDown.Location = New System.Drawing.Point(10, 272)
        Me.VolumeDown.Name = "VolumeDown"
        Me.VolumeDown.Size = New System.Drawing.Size(70, 28)
        Me.VolumeDown.TabIndex = 15
        Me.VolumeDown.Text = "-"
        '
        'UpChannel
        '
        Me.UpChannel.Location = New System.Drawing.Point(88, 238)
        Me.UpChannel.Name = "UpChannel"
        Me.UpChannel.Size = New System.Drawing.Size(70, 28)
        Me.UpChannel.TabIndex = 16
        Me.UpChannel.Text = "+"
        '
        'ChannelDown
        '
        Me.ChannelDown.Location = New System.Drawing.Point(88, 272)
        Me.ChannelDown.Name = "ChannelDown"
        Me.ChannelDown.Size = New System.Drawing.Size(70, 28)
        Me.ChannelDown.TabIndex = 17
        Me.ChannelDown.Text = "-"
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(580, 328)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Tube)
        Me.Name = "Form1"
        Me.Text = "Television"
        CType(Me.Tube, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
