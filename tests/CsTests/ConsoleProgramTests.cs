/*
 * Runs console programs' assemblies through Run.Output and checks their effects. These are
 * ArrayDemo's printed lines with whitespace trimmed, KillMe's greeting, and WriteToEventLog's
 * newest Application log entry. That entry must carry the command line as its message and the
 * program's name as its source.
 */
using System.Diagnostics;
using System.Linq;
using Xunit;

public class ConsoleProgramTests
{
    [Fact]
    public void ArrayDemoSortsReversesAndFindsItems()
    {
        var lines = Run.Output(typeof(ArrayDemo.Module1).Assembly).Split('\n').Select(l => l.Trim()).ToArray();
        // NestArrays, the sorted array, the reversed one, IndexOf "test" and "a", the jagged slot.
        Assert.Equal(new[] { "This", "a", "is", "test", "This", "This", "test", "is", "a", "1", "3", "This", "" }, lines);
    }

    [Fact]
    public void WriteToEventLogWritesItsCommandLineAndRemovesItsSource()
    {
        Run.Output(typeof(WriteToEventLog.Module1).Assembly, "hello event log");
        using (var log = new EventLog("Application"))
        {
            // The newest entry is taken to be the one the program just wrote.
            var entry = log.Entries.Cast<EventLogEntry>().Last();
            Assert.Equal("hello event log", entry.Message);
            Assert.Equal("WriteToEventLog", entry.Source);
        }
        // The program must also remove the source it registered.
        Assert.False(EventLog.SourceExists("WriteToEventLog"));
    }

    [Fact]
    public void KillMeGreets()
    {
        Assert.Equal("Hello World!\n", Run.Output(typeof(KillMe.Module1).Assembly));
    }
}
