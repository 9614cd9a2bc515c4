Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents EffectsLabel1 As DescriptionAttributeDemo.EffectsLabel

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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.EffectsLabel1 = New DescriptionAttributeDemo.EffectsLabel()
        Me.SuspendLayout()
        '
        'EffectsLabel1
        '
        Me.EffectsLabel1.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EffectsLabel1.Location = New System.Drawing.Point(88, 96)
        Me.EffectsLabel1.Name = "EffectsLabel1"
        Me.EffectsLabel1.ShadowColor = System.Drawing.Color.WhiteSmoke
        Me.EffectsLabel1.Size = New System.Drawing.Size(448, 152)
        Me.EffectsLabel1.TabIndex = 0
        Me.EffectsLabel1.Text = "Caldemex VB.NET Unleashed"
        Me.EffectsLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(672, 504)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.EffectsLabel1})
        Me.Name = "Form1"
        Me.Text = "Test Effects Label"
        Me.ResumeLayout(False)

    End Sub

End Class
