using HelloConsoleWorld;
using Xunit;

/// <summary>026 HelloConsoleWorld: Main greets; ShowMessage shows its text in a message box.</summary>
public class HelloConsoleWorldTests
{
    [Fact]
    public void GreetsWhenStarted()
    {
        Assert.Equal("Hello Console World!\n", Run.Output(typeof(Main).Assembly));
    }

    [Fact]
    public void ShowMessageShowsItsText()
    {
        Assert.Equal(new[] { "Hi there" }, Dialogs.Answer(() => Main.ShowMessage("Hi there")));
    }
}
