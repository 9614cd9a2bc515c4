''' <summary>
''' Starts a window that, when loaded, builds a shadowed text label, styles it, and adds it to the
''' form.
''' </summary>
Public Class Form1

    Public Shared Sub Main()
        ' Application.Run shows the form and blocks until it closes.
        System.Windows.Forms.Application.Run(New Form1())
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim label As New DescriptionAttributeDemo.EffectsLabel
        label.Text = "Shadow Label with <DescriptionAttribute>"
        label.Top = 10
        label.Left = 10
        label.Font = New System.Drawing.Font("Arial", 20, FontStyle.Bold)
        label.ForeColor = Color.White
        label.ShadowColor = Color.Black
        label.TextAlign = ContentAlignment.MiddleCenter
        ' AutoSize sizes the label to fit its text and font, so Top and Left set only its
        ' position.
        label.AutoSize = True
        Me.Controls.Add(label)
    End Sub
End Class
