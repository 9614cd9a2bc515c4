/*
 * Clicks the form's button with a text listener on Trace, and checks that the two overloads wrote
 * the string and then the number.
 */
using System.Diagnostics;
using System.IO;
using Xunit;

public class OverloadingSharedMembersTests
{
    [Fact]
    public void OverloadedButtonWritesTheStringAndTheIntToDebug()
    {
        var output = new StringWriter();
        using (var listener = new TextWriterTraceListener(output))
        using (var form = new OverloadingSharedMembers.Form1())
        {
            form.Show();
            Trace.Listeners.Add(listener);
            // The listener is removed in finally, so later tests do not write into this writer.
            try { form.Button1.PerformClick(); }
            finally { Trace.Listeners.Remove(listener); }
        }
        Assert.Equal("Hello World!\n43\n", output.ToString().Replace("\r\n", "\n"));
    }
}
