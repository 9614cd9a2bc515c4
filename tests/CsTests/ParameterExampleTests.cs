/*
 * xUnit builds this class anew for each test, so each test gets a freshly shown Form1, and Dispose
 * closes it. The first button increments the number in TextBox1. The second modifies a class and a
 * structure. The third shows message boxes. The fourth writes each call's values to Trace.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using Xunit;

/// <summary>015 ParameterExample: by-reference, by-value, optional and many-parameter calls behind four buttons.</summary>
public class ParameterExampleTests : IDisposable
{
    readonly ParameterExample.Form1 form = new ParameterExample.Form1();

    public ParameterExampleTests() { form.Show(); }

    public void Dispose() { form.Dispose(); }

    [Fact]
    public void IncrementAddsOneThroughTheReference()
    {
        form.TextBox1.Text = "41";
        form.Button1.PerformClick();
        Assert.Equal("42", form.TextBox1.Text);
    }

    [Theory]
    [InlineData("TextBox1", typeof(InvalidCastException))]
    [InlineData("9223372036854775807", typeof(OverflowException))]
    public void IncrementFailsOnTextThatIsNoLongOrAtTheTop(string text, Type error)
    {
        form.TextBox1.Text = text;
        Assert.IsType(error, Record.Exception(() => form.Button1.PerformClick()));
        Assert.Equal(text, form.TextBox1.Text);
    }

    [Fact]
    public void ModifyChangesTheClassButNotTheStructure()
    {
        form.Button2.PerformClick();
        Assert.Equal("Modified", form.Button2.Text);
        // The box still shows its starting text, so the change made to the structure did not reach
        // it.
        Assert.Equal("TextBox1", form.TextBox1.Text);
    }

    [Fact]
    public void OptionalShowsTheDefaultAndTheGivenValue()
    {
        Assert.Equal(new[] { "Hello World!", "New Value" }, Dialogs.Answer(() => form.Button3.PerformClick()));
    }

    [Fact]
    public void ByNameWritesEachCallsValues()
    {
        var log = new StringWriter();
        var listener = new TextWriterTraceListener(log);
        Trace.Listeners.Add(listener);
        try { form.Button4.PerformClick(); }
        finally { Trace.Listeners.Remove(listener); }
        var lines = log.ToString().Split(new[] { Environment.NewLine }, StringSplitOptions.RemoveEmptyEntries);
        // Five calls writing three lines each give 15 lines; every third line is a date, so those
        // lines are checked separately against culture-formatted values.
        Assert.Equal(15, lines.Length);
        Assert.Equal(new[] { "5", "String Data", "10", "String Data", "5", "Text", "-3", "String Data", "5", "Some More Text" },
            lines.Where((line, i) => i % 3 != 2));
        Assert.Equal(new DateTime(0L).ToString(), lines[2]);
        Assert.Equal(DateTime.Today.ToString(), lines[5]);
    }
}
