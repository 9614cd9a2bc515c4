' Clicking Button1 stores the pair LastFileName = file.txt as a new row in the Options table of an
' Access database beside the executable, through ADODB. Connection opens the link, Recordset opens
' the table on it, and DoAddOption appends the row. DoAddOption then closes both objects, so the
' connection cannot be reused after AddOption.
Imports ADODB

Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    <STAThread()> Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub

    Private Function ConnectionString() As String
        ' Options.mdb must sit in the application's startup folder.
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + _
            Application.StartupPath + "\Options.mdb"
    End Function

    Private Function Connection() As ADODB.Connection
        Dim Results As ADODB.Connection
        Results = New ADODB.Connection
        Results.ConnectionString = ConnectionString()
        Results.Open()
        Return Results
    End Function

    Private Function Recordset(ByVal AConnection As ADODB.Connection) As _
        ADODB.Recordset
        Dim Results As ADODB.Recordset
        Results = New ADODB.Recordset
        ' Opens the Options table by name; optimistic locking locks the row only when Update is
        ' called.
        Results.Open("Options", _
            AConnection, _
            CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
        Return Results
    End Function

    Private Sub DoAddOption(ByVal R As ADODB.Recordset, _
        ByVal C As ADODB.Connection, ByVal Key As String, ByVal Value As String)
        Try
            R.AddNew()
            R.Fields("Key").Value = Key
            R.Fields("Value").Value = Value
            R.Update()
        Finally
            Try
                ' After a failed AddNew or Update, the pending row is cancelled before closing.
                ' The nested Finally still closes the connection if this cleanup throws.
                If R.EditMode <> EditModeEnum.adEditNone Then R.CancelUpdate()
                R.Close()
            Finally
                C.Close()
            End Try
        End Try
    End Sub

    Private Sub AddOption(ByVal C As ADODB.Connection, _
        ByVal Key As String, ByVal Value As String)
        DoAddOption(Recordset(C), C, Key, Value)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles Button1.Click
        AddOption(Connection(), "LastFileName", "file.txt")
    End Sub

End Class
