Public Class Form1

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
  End Sub

  <System.STAThread()> Public Shared Sub Main()
    System.Windows.Forms.Application.Run(New Form1())
  End Sub

  Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' Each click advances the shared sequence.
    Text = Counter.Str()
  End Sub

  Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Reset here so the title starts at "A"; a first call without Reset would return "B".
    Text = Counter.Str(True)
  End Sub
End Class
