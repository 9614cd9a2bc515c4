/*
 * Starts the program under mono with no arguments and checks that its whole output is the greeting
 * line.
 */
using HelloConsoleWorld;
using Xunit;

/// <summary>026 HelloConsoleWorld: Main greets.</summary>
public class HelloConsoleWorldTests
{
    [Fact]
    public void GreetsWhenStarted()
    {
        Assert.Equal("Hello Console World!\n", Run.Output(typeof(Main).Assembly));
    }
}
