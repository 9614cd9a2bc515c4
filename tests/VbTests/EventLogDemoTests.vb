Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports Xunit

Public Class EventLogDemoTests

    ''' <summary>
    ''' Show raises Load, which the tests rely on to register the form's event source before they
    ''' click anything.
    ''' </summary>
    Private Shared Function NewForm() As EventLogDemo.Form1
        ' Points this process at the same local event log store as the programs under test.
        Assert.StartsWith("local:", Run.EventLogType)
        Dim form As New EventLogDemo.Form1()
        form.Show()
        Return form
    End Function

    Private Shared Sub Click(ByVal form As EventLogDemo.Form1, ByVal item As String)
        ' The menu items are non-public properties, read by name through reflection. A misspelt
        ' name makes GetProperty return Nothing, and the GetValue call then fails.
        CType(GetType(EventLogDemo.Form1).GetProperty(item, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), MenuItem).PerformClick()
    End Sub

    ' Answers an InputBox with the text given, any other box with the result given.
    Private Shared Function Typing(ByVal text As String, Optional ByVal result As DialogResult = DialogResult.OK) As Func(Of Form, String, DialogResult)
        Return Function(f, caption)
                   ' Only the first TextBox found is filled, and a box counts as an InputBox only
                   ' if it holds one.
                   Dim box = f.Controls.OfType(Of TextBox)().FirstOrDefault()
                   ' In a single-line If, both statements after Then run only when the condition
                   ' holds, so boxes without a TextBox fall through to the given result.
                   If box IsNot Nothing Then box.Text = text : Return DialogResult.OK
                   Return result
               End Function
    End Function

    Private Shared Function LastMessage(ByVal log As String) As String
        Using el As New EventLog(log)
            ' Reads the newest entry as the last in the collection; Last throws if the log is
            ' empty.
            Return el.Entries.Cast(Of EventLogEntry)().Last().Message
        End Using
    End Function

    <Fact>
    Public Sub LoadRegistersItsSourceAndCreateDeleteSourceToggleMyLog()
        ' Both sources are removed first, so Load must create EventLogDemo again and its "Created
        ' Source" entry is the newest in Application.
        If EventLog.SourceExists("EventLogDemo") Then EventLog.DeleteEventSource("EventLogDemo")
        If EventLog.SourceExists("MyLog") Then EventLog.DeleteEventSource("MyLog")
        ' The form's EventLog component sits in the Using as well, so it is disposed with the form
        ' at the end of each test.
        Using form = NewForm(), watcher = form.EventLog1
            Assert.True(EventLog.SourceExists("EventLogDemo"))
            Assert.Equal("Created Source", LastMessage("Application"))
            ' The clicks must run in this order. The first Create Source click registers MyLog in
            ' Application without a box, and the second finds it and says so. Delete Source then
            ' removes it silently, and a second delete reports it missing.
            Assert.Empty(Dialogs.Answer(Sub() Click(form, "MenuItem6")))
            Assert.Equal("Application", EventLog.LogNameFromSourceName("MyLog", "."))
            Assert.Equal(New String() {"Source exists"}, Dialogs.Answer(Sub() Click(form, "MenuItem6")))
            Assert.Empty(Dialogs.Answer(Sub() Click(form, "MenuItem7")))
            Assert.False(EventLog.SourceExists("MyLog"))
            Assert.Equal(New String() {"Source does not exist"}, Dialogs.Answer(Sub() Click(form, "MenuItem7")))
        End Using
    End Sub

    <Fact>
    Public Sub WriteEntryWritesTheTypedTextToTheApplicationLogAndViewLogShowsIt()
        Using form = NewForm(), watcher = form.EventLog1
            ' A fresh Guid makes the text unique, so finding it as the newest entry proves this
            ' run wrote it.
            Dim text = "entry " & Guid.NewGuid().ToString()
            Assert.Equal(New String() {"Write to EventLog"}, Dialogs.Answer(Sub() Click(form, "MenuItem9"), Typing(text)))
            Assert.Equal(text, LastMessage("Application"))
            Click(form, "MenuItem16")
            ' View Log appends the entries, so the last non-empty line of the text box is the
            ' entry just written.
            Assert.Equal(text, form.TextBox1.Lines.Reverse().First(Function(l) l <> ""))
        End Using
    End Sub

    <Theory>
    <InlineData("System", DialogResult.Yes, "Call EventLog.Delete(System) to delete the log file.")>
    <InlineData("Security", DialogResult.No, Nothing)>
    <InlineData("Custom", DialogResult.No, "Call EventLog.Delete(Custom) to delete the log file.")>
    <InlineData("", DialogResult.Yes, Nothing)>
    Public Sub DeleteLogAsksOnlyForSystemLogsAndOnlyShowsTheCall(ByVal log As String, ByVal answer As DialogResult, ByVal message As String)
        Using form = NewForm(), watcher = form.EventLog1
            Dim shown = Dialogs.Answer(Sub() Click(form, "MenuItem13"), Typing(log, answer))
            Dim expected As New List(Of String) From {"Delete Log"}
            ' The expected boxes, traced for "System" with Yes: "Delete Log", then the warning,
            ' then the call text. "Security" answered No stops after the warning, and "" gets only
            ' the first box.
            If log = "System" OrElse log = "Security" Then expected.Add(String.Format("Warning deleting {0} is not recommended. Are you sure?", log))
            If message IsNot Nothing Then expected.Add(message)
            Assert.Equal(expected, shown)
            ' Even after Yes the System log is still there, because the demo only shows the call
            ' that would delete it.
            Assert.True(EventLog.Exists("System"))
        End Using
    End Sub

    <Fact>
    Public Sub ListAndIterateNameEveryLog()
        Using form = NewForm(), watcher = form.EventLog1
            ' The display names in GetEventLogs order; both List and Iterate must give them in
            ' that same order.
            Dim names = EventLog.GetEventLogs().Select(Function(l) l.LogDisplayName).ToArray()
            Assert.Contains("Application", names)
            Click(form, "MenuItem10")
            Assert.Equal(names, form.TextBox1.Lines.Where(Function(l) l <> ""))
            Dim output As New StringWriter()
            Using listener As New TextWriterTraceListener(output)
                ' The listener catches what Iterate writes through Trace. It is removed before its
                ' writer is disposed, so later Trace output doesn't reach a closed writer.
                Trace.Listeners.Add(listener)
                Click(form, "MenuItem12")
                Trace.Listeners.Remove(listener)
            End Using
            ' Splitting on both CRLF and LF and dropping empty pieces leaves "Array" followed by
            ' one line per log name.
            Assert.Equal(New String() {"Array"}.Concat(names), output.ToString().Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries))
        End Using
    End Sub

    <Fact>
    Public Sub EntryNotificationReportsTheEntryWrittenToTheSystemLog()
        Using form = NewForm(), watcher = form.EventLog1
            ' The answer function below counts the boxes. The loop pumps messages with DoEvents so
            ' the EntryWritten notification can arrive and show its box, and it stops after the
            ' first box or after 10 seconds.
            Dim count = 0
            Dim shown = Dialogs.Answer(
                Sub()
                    Click(form, "MenuItem18")
                    Dim until = DateTime.Now.AddSeconds(10)
                    Do While count = 0 AndAlso DateTime.Now < until
                        Application.DoEvents()
                    Loop
                End Sub,
                Function(f, t)
                    count += 1
                    Return DialogResult.OK
                End Function)
            Assert.Equal(New String() {"EventLog"}, shown)
            Dim entry As EventLogEntry
            Using el As New EventLog("System")
                entry = el.Entries.Cast(Of EventLogEntry)().Last()
            End Using
            ' The newest System entry must be the one the demo wrote under its "Demo" source.
            Assert.Equal("Demo", entry.Source)
            Click(form, "MenuItem19")
            Assert.Equal(entry.Message, form.TextBox1.Lines.Reverse().First(Function(l) l <> ""))
        End Using
    End Sub

    <Fact>
    Public Sub FillCustomLogEndsWithAMessageWhereTheLogTakesNoMore()
        ' Clears a FullLog left by an earlier run, so this run starts without it.
        If EventLog.Exists("FullLog") Then EventLog.Delete("FullLog")
        ' A folder where the fifth entry's file should go: the local log's way of being full. The
        ' local log can't be set not to overwrite, which ends the loop before any entry.
        Dim store = Run.EventLogType.Substring("local:".Length)
        Directory.CreateDirectory(Path.Combine(store, "FullLog", "5.log"))
        Try
            Using form = NewForm(), watcher = form.EventLog1
                ' Exactly one box: the message shown when the log takes no more entries.
                Assert.Single(Dialogs.Answer(Sub() Click(form, "MenuItem14")))
                Assert.Equal(0, New EventLog("FullLog").Entries.Count)
            End Using
        Finally
            ' Deletes the log in Finally, so it is removed even when an assertion fails.
            EventLog.Delete("FullLog")
        End Try
    End Sub

End Class
