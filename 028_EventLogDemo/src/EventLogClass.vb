' Wraps the System.Diagnostics event log API around one fixed source name, MyLog, which is
' registered against the Application log. WriteEntry runs CheckSource first, so a write works
' without a prior CreateEventSource call. Delete asks for confirmation only for the three built-in
' log names and, once allowed, only shows a message naming EventLog.Delete.
Imports System.Diagnostics
Public Class EventLogClass
    Const SourceName As String = "MyLog"

    Private Shared Function SourceExists() As Boolean
        Return EventLog.SourceExists(SourceName)
    End Function

    Public Shared Sub CreateEventSource()
        If Not SourceExists() Then
            ' Registers MyLog against the Application log, so entries from WriteEntry go there.
            EventLog.CreateEventSource(SourceName, "Application")
        Else
            ' A second registration of an existing source would throw, so the user is warned
            ' instead.
            MsgBox("Source exists", MsgBoxStyle.Exclamation, "Event Log Demo")
        End If
    End Sub

    Public Shared Sub DeleteEventSource()
        If SourceExists() Then
            EventLog.DeleteEventSource(SourceName)
        Else
            MsgBox("Source does not exist", MsgBoxStyle.Exclamation, "Event Log Demo")
        End If
    End Sub

    Private Shared Sub CheckSource()
        If Not SourceExists() Then
            ' This path is reached only when the source is missing, so the warning box in
            ' CreateEventSource never appears here.
            CreateEventSource()
        End If
    End Sub

    Public Shared Sub WriteEntry(ByVal Message As String)
        CheckSource()
        EventLog.WriteEntry(SourceName, Message)
    End Sub

    Public Shared Function GetList() As EventLog()
        Return EventLog.GetEventLogs()
    End Function

    Public Shared Sub IterateLogs()
        Dim logs As EventLog() = EventLog.GetEventLogs()
        ' The array's base type is System.Array, so "Array" is printed before the log names.
        Debug.WriteLine(logs.GetType.BaseType.Name)
        For Each log As EventLog In logs
            Debug.WriteLine(log.LogDisplayName)
        Next
    End Sub

    Private Shared Function IsSystemLog(ByVal Log As String) As Boolean
        ' Equals is case-sensitive, so "system" is not treated as a built-in log and needs no
        ' confirmation.
        Return Log.Equals("System") Or Log.Equals("Application") Or Log.Equals("Security")
    End Function

    Private Shared Function Prompt(ByVal Log As String) As String
        Return String.Format("Warning deleting {0} is not recommended. Are you sure?", Log)
    End Function

    Private Shared Function ConfirmDelete(ByVal Log As String) As Boolean
        Return MsgBox(Prompt(Log), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Delete Event Log") = MsgBoxResult.Yes
    End Function

    Private Shared Function Deletable(ByVal Log As String) As Boolean
        ' OrElse skips the prompt for other logs: "MyLog" gives True at once, while "System" gives
        ' True only when the user answers Yes.
        Return Not IsSystemLog(Log) OrElse ConfirmDelete(Log)
    End Function

    Private Shared Function Message(ByVal Log As String) As String
        Return String.Format("Call EventLog.Delete({0}) to delete the log file.", Log)
    End Function

    Public Shared Sub Delete(ByVal Log As String)
        If Deletable(Log) Then
            MsgBox(Message(Log))
        End If
    End Sub

End Class
