' Loads the file named by the command line into the first text box when the form loads. The button
' sorts those lines and lists them in the second box.
Partial Public Class Form1

  Private FSorter As Sorter

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()
    FSorter = New Sorter(Command())

  End Sub

  <System.STAThread()> Public Shared Sub Main()
    System.Windows.Forms.Application.Run(New Form1())
  End Sub

  ''' <summary>
  ''' Passing a box's Text property ByRef copies the appended lines back into that box when the call
  ''' returns.
  ''' </summary>
  Private Sub Display(ByRef Text As String, ByVal Instance As Sorter)
    Dim Enumerator As IEnumerator = Instance.Data.GetEnumerator
    Do While Enumerator.MoveNext
      Text &= Enumerator.Current & ControlChars.CrLf
    Loop
  End Sub


  Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    TextBox1.Text = Nothing
    FSorter.Read()
    Display(TextBox1.Text, FSorter)
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    FSorter.Sort()
    TextBox2.Text = Nothing
    Display(TextBox2.Text, FSorter)
  End Sub
End Class
