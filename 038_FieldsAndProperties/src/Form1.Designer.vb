Partial Class Form1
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

    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Temperature As System.Windows.Forms.NumericUpDown
    Friend WithEvents Throttle As System.Windows.Forms.TrackBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Button4 = New System.Windows.Forms.Button
        Me.Temperature = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Throttle = New System.Windows.Forms.TrackBar
        Me.Button5 = New System.Windows.Forms.Button
        CType(Me.Temperature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Throttle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(32, 208)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(128, 48)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "Modifiers"
        '
        'Temperature
        '
        Me.Temperature.Location = New System.Drawing.Point(216, 32)
        Me.Temperature.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.Temperature.Name = "Temperature"
        Me.Temperature.Size = New System.Drawing.Size(176, 22)
        Me.Temperature.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Temperature"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(32, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Throttle"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(224, 208)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 48)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Next Index"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(224, 264)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(136, 48)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Swap Index"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(224, 328)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(136, 48)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Test Indexed"
        '
        'Throttle
        '
        Me.Throttle.LargeChange = 1
        Me.Throttle.Location = New System.Drawing.Point(216, 112)
        Me.Throttle.Maximum = 2
        Me.Throttle.Name = "Throttle"
        Me.Throttle.Size = New System.Drawing.Size(104, 53)
        Me.Throttle.TabIndex = 2
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(32, 272)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(128, 48)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "IDisposable"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(432, 448)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button5, Me.Button4, Me.Button3, Me.Button2, Me.Button1, Me.Label2, Me.Throttle, Me.Label1, Me.Temperature})
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.Temperature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Throttle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
