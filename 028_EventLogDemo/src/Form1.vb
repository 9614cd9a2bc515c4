' Main starts the form, and its menu handlers drive the demo. They manage the MyLog source through
' EventLogClass, list the machine's logs, and show the entries of the three built-in logs in
' TextBox1. On load the form registers an EventLogDemo source against the Application log and
' records one entry, but only in the run that creates it. EventLog1 is a designer component: its
' EntryWritten handler reports the sender's type, and one menu item writes the current time
' through it. Another menu item fills a dedicated log until writing fails.
Imports System.Threading

Partial Public Class Form1

    ''' <summary>
    ''' Windows Forms controls and common dialogs need the UI thread to run in a single-threaded
    ''' apartment, so the attribute marks the thread before the form is created.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    Private Sub EventLog1_EntryWritten(ByVal sender As Object, ByVal e As System.Diagnostics.EntryWrittenEventArgs) Handles EventLog1.EntryWritten
        ' Shows only the raising object's type name and nothing from the entry itself.
        MsgBox(sender.GetType().Name)
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        About.ShowAbout()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Application.Exit()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        EventLogClass.CreateEventSource()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        EventLogClass.DeleteEventSource()
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        ' InputBox gives an empty string on Cancel, and this handler passes whatever it gets
        ' straight to WriteEntry.
        EventLogClass.WriteEntry(InputBox("Enter text to write to the event log:", "Write to EventLog"))
    End Sub

    Private Sub AddLogText(ByVal Log As EventLog)
        ' Appends one name per line, so repeated calls build a list, and the caller clears the box
        ' first.
        Me.TextBox1.Text &= Log.LogDisplayName & vbCrLf
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Me.TextBox1.Clear()
        ' Each log on the local machine, such as Application, System and Security, is added in
        ' array order.
        For Each lg As EventLog In EventLogClass.GetList()
            AddLogText(lg)
        Next
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        ' The entry goes to whatever Source and Log the designer set on EventLog1.
        EventLog1.WriteEntry(CStr(Now))
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        EventLogClass.IterateLogs()
    End Sub

    Private Sub MenuItem13_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        Dim s As String = InputBox("Enter log to delete:", "Delete Log")
        ' Cancel or blank input gives an empty string, which skips the delete request entirely.
        If s <> "" Then EventLogClass.Delete(s)
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Registration persists on the machine, so later runs skip both the creation and the first
        ' entry.
        If Not EventLog.SourceExists("EventLogDemo") Then
            EventLog.CreateEventSource("EventLogDemo", "Application")
            EventLog.WriteEntry("EventLogDemo", "Created Source", EventLogEntryType.Information)
        End If
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        If Not EventLog.SourceExists("FullLog") Then
            ' Using the log's own name as the source name creates that custom log along with the
            ' source.
            EventLog.CreateEventSource("FullLog", "FullLog")
        End If
        ' The log is set not to overwrite old entries, so WriteEntry throws once it is full. Only
        ' that exception ends this loop, and its message is shown. The UI stays busy while it runs.
        Try
            Using Log As New EventLog("FullLog")
                ' The instance is needed only to store the policy on the log, so it is disposed
                ' before writing starts.
                Log.ModifyOverflowPolicy(OverflowAction.DoNotOverwrite, 7)
            End Using
            Do
                EventLog.WriteEntry("FullLog", CStr(Now))
            Loop
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DisplayEntries(ByVal LogName As String)
        ' An unknown name leaves the text box as it was instead of clearing it.
        If Not EventLog.Exists(LogName) Then
            Exit Sub
        End If
        Me.TextBox1.Clear()
        Dim el As New EventLog(LogName)
        Try
            ' Each entry's message is appended on its own line, and if reading throws, Finally
            ' still disposes the instance.
            For Each entry As EventLogEntry In el.Entries
                Me.TextBox1.Text &= entry.Message & vbCrLf
            Next
        Finally
            el.Dispose()
        End Try
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        DisplayEntries("Application")
    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        DisplayEntries("System")
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        ' Any exception from reading this log is caught neither here nor in DisplayEntries.
        DisplayEntries("Security")
    End Sub
End Class
