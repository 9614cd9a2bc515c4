using MyLibrary;
using Xunit;

/// <summary>010 MyLibrary: MessageDisplay.Echo shows its text in a message box.</summary>
public class MyLibraryTests
{
    [Fact]
    public void EchoShowsItsTextInAMessageBox()
    {
        Assert.Equal(new[] { "Hello" }, Dialogs.Answer(() => new MessageDisplay().Echo("Hello")));
    }
}
