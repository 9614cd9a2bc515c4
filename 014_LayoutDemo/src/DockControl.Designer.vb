Partial Class DockControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents ButtonDockTop As System.Windows.Forms.Button
    Friend WithEvents ButtonDockBottom As System.Windows.Forms.Button
    Friend WithEvents ButtonDockLeft As System.Windows.Forms.Button
    Friend WithEvents ButtonDockNone As System.Windows.Forms.Button
    Friend WithEvents ButtonDockRight As System.Windows.Forms.Button
    Friend WithEvents ButtonDockFill As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ButtonDockTop = New System.Windows.Forms.Button()
        Me.ButtonDockNone = New System.Windows.Forms.Button()
        Me.ButtonDockBottom = New System.Windows.Forms.Button()
        Me.ButtonDockLeft = New System.Windows.Forms.Button()
        Me.ButtonDockRight = New System.Windows.Forms.Button()
        Me.ButtonDockFill = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ButtonDockTop
        '
        Me.ButtonDockTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonDockTop.Name = "ButtonDockTop"
        Me.ButtonDockTop.Size = New System.Drawing.Size(200, 26)
        Me.ButtonDockTop.TabIndex = 0
        '
        'ButtonDockNone
        '
        Me.ButtonDockNone.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonDockNone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDockNone.Location = New System.Drawing.Point(0, 110)
        Me.ButtonDockNone.Name = "ButtonDockNone"
        Me.ButtonDockNone.Size = New System.Drawing.Size(200, 26)
        Me.ButtonDockNone.TabIndex = 2
        Me.ButtonDockNone.Text = "None"
        '
        'ButtonDockBottom
        '
        Me.ButtonDockBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonDockBottom.Location = New System.Drawing.Point(0, 84)
        Me.ButtonDockBottom.Name = "ButtonDockBottom"
        Me.ButtonDockBottom.Size = New System.Drawing.Size(200, 26)
        Me.ButtonDockBottom.TabIndex = 5
        '
        'ButtonDockLeft
        '
        Me.ButtonDockLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.ButtonDockLeft.Location = New System.Drawing.Point(0, 26)
        Me.ButtonDockLeft.Name = "ButtonDockLeft"
        Me.ButtonDockLeft.Size = New System.Drawing.Size(22, 58)
        Me.ButtonDockLeft.TabIndex = 6
        '
        'ButtonDockRight
        '
        Me.ButtonDockRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonDockRight.Location = New System.Drawing.Point(178, 26)
        Me.ButtonDockRight.Name = "ButtonDockRight"
        Me.ButtonDockRight.Size = New System.Drawing.Size(22, 58)
        Me.ButtonDockRight.TabIndex = 7
        '
        'ButtonDockFill
        '
        Me.ButtonDockFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonDockFill.Location = New System.Drawing.Point(22, 26)
        Me.ButtonDockFill.Name = "ButtonDockFill"
        Me.ButtonDockFill.Size = New System.Drawing.Size(156, 58)
        Me.ButtonDockFill.TabIndex = 8
        '
        'DockControl
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButtonDockFill, Me.ButtonDockRight, Me.ButtonDockLeft, Me.ButtonDockBottom, Me.ButtonDockNone, Me.ButtonDockTop})
        Me.Name = "DockControl"
        Me.Size = New System.Drawing.Size(200, 136)
        Me.ResumeLayout(False)

    End Sub

End Class
