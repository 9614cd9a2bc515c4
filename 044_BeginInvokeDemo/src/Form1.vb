Public Class Form1

    Public Sub New()
        InitializeComponent()
    End Sub

    <STAThread()> Public Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    Private Delegate Function Invoker(ByVal Count As Integer) As Integer

    Private Function LoadListBox(ByVal Count As Integer) As Integer
        ' Bounds are inclusive: Count 100000 adds 100,001 items.
        ListBox1.BeginUpdate() ' Mono lays the list out again on every Add otherwise
        For CurVal As Integer = 0 To Count
            ListBox1.Items.Add(CurVal)
        Next
        ListBox1.EndUpdate()
        Return (Count)
    End Function

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Count As Integer = 100000

        ' Queued to this form's own UI thread, so LoadListBox may touch ListBox1 directly;
        ' EndInvoke below returns its result once it has run.
        Dim result As IAsyncResult = Me.BeginInvoke(New Invoker(AddressOf LoadListBox), Count)
        'Do Some other work 
        Application.DoEvents() ' Mono's EndInvoke on the UI thread does not run the queued call itself
        MsgBox(EndInvoke(result).ToString)
        MsgBox(result.IsCompleted)

    End Sub
End Class
