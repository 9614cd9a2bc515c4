''' <summary>
''' Hosts the application: Main runs a message loop on a new Form1, and each button click calls one
''' demo routine from the modules, which report through message boxes or debug output. The Load
''' handler runs the date and time demo before the form first appears.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread.
    ''' </summary>
    <System.STAThread()> _
    Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        Module1.Test()

        Module2.Test()

        ' TestStrictMode narrows the Long 100000000000, which exceeds Integer.MaxValue
        ' (2147483647), so only an overflow is caught and shown.
        Try
            TestStrictMode()
        Catch ex As System.OverflowException
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        MembersOf()
    End Sub

    Private Sub button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
        Dim Arr() As Integer = {1, 2, 3, 4}

        Dim i As Integer

        ' Dimension 0 of this one-dimensional array holds four elements, so i becomes 4.
        i = Arr.GetLength(0)

        Debug.WriteLine(i)
    End Sub

    Private Sub button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button4.Click
        Dim i As Integer = 5

        Dim s As String = "Jello Mold"

        Dim t As Date = Now

        Dim d As Double = t.ToOADate()

        Dim z As String = "Some More Text"

        Debug.WriteLine(z)

    End Sub

    Private Sub button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button5.Click
        OperatorTest()
    End Sub

    Private Sub button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button6.Click
        DemoStack()
    End Sub

    Private Sub button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button7.Click
        BlockScope()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TestDateTime()
    End Sub

End Class
