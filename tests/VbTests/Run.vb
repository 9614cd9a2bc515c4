Imports System.IO
Imports System.Reflection
Imports Xunit

' Forms, Console and Debug output are shared by the whole test process: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Starts a part's program as ./run does: under mono, with the collection's settings.</summary>
Public Module Run

    ''' <summary>The event log store of the programs under test, also used by this process.</summary>
    Public ReadOnly EventLogType As String = InitEventLogType()

    Private Function InitEventLogType() As String
        Dim value = Environment.GetEnvironmentVariable("MONO_EVENTLOG_TYPE")
        If value Is Nothing Then
            value = "local:" & Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "eventlog-" & Guid.NewGuid().ToString())).FullName
        End If
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", value)
        Return value
    End Function

    Public Function Start(ByVal program As Assembly, Optional ByVal args As String = "", Optional ByVal dir As String = Nothing) As Process
        Dim psi As New ProcessStartInfo("mono", """" & program.Location & """ " & args)
        psi.WorkingDirectory = If(dir, Path.GetDirectoryName(program.Location))
        psi.UseShellExecute = False
        psi.RedirectStandardInput = True
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        psi.EnvironmentVariables("MONO_TRACE_LISTENER") = "Console.Out"
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("MONO_EVENTLOG_TYPE") = EventLogType
        Return Process.Start(psi)
    End Function

    ''' <summary>Runs the program to its end with the given input and returns what it wrote.</summary>
    Public Function Output(ByVal program As Assembly, Optional ByVal args As String = "", Optional ByVal input As String = "", Optional ByVal dir As String = Nothing) As String
        Using p = Start(program, args, dir)
            p.StandardInput.Write(input)
            p.StandardInput.Close()
            Dim text = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(60000) Then p.Kill()
            Assert.True(p.HasExited AndAlso text.Wait(10000), "the program did not end")
            Return text.Result
        End Using
    End Function

End Module
