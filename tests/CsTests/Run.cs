using System;
using System.Diagnostics;
using System.IO;
using System.Reflection;
using Xunit;

// Forms, Console and Debug output are shared by the whole test process: one test at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

/// <summary>Starts a part's program as ./run does: under mono, with the collection's settings.</summary>
static class Run
{
    /// <summary>The event log store of the programs under test, also used by this process.</summary>
    public static readonly string EventLogType = Environment.GetEnvironmentVariable("MONO_EVENTLOG_TYPE")
        ?? "local:" + Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "eventlog-" + Guid.NewGuid())).FullName;

    static Run() { Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", EventLogType); }

    public static Process Start(Assembly program, string args = "", string dir = null)
    {
        var psi = new ProcessStartInfo("mono", "\"" + program.Location + "\" " + args)
        {
            WorkingDirectory = dir ?? Path.GetDirectoryName(program.Location),
            UseShellExecute = false, RedirectStandardInput = true, RedirectStandardOutput = true, RedirectStandardError = true,
        };
        psi.EnvironmentVariables["MONO_TRACE_LISTENER"] = "Console.Out";
        psi.EnvironmentVariables["MONO_IOMAP"] = "all";
        psi.EnvironmentVariables["MONO_EVENTLOG_TYPE"] = EventLogType;
        return Process.Start(psi);
    }

    /// <summary>Runs the program to its end with the given input and returns what it wrote.</summary>
    public static string Output(Assembly program, string args = "", string input = "", string dir = null)
    {
        using (var p = Start(program, args, dir))
        {
            p.StandardInput.Write(input);
            p.StandardInput.Close();
            var output = p.StandardOutput.ReadToEndAsync();
            if (!p.WaitForExit(60000)) p.Kill();
            Assert.True(p.HasExited && output.Wait(10000), "the program did not end");
            return output.Result;
        }
    }
}
