/*
 * Runs each public call through Dialogs.Answer, which closes the boxes they show and returns their
 * texts.
 */
using ClassLibrary;
using Xunit;

/// <summary>030 ClassLibrary: the public calls show message boxes.</summary>
public class ClassLibraryTests
{
    [Fact]
    public void PublicMethodShowsItsMessage()
    {
        // Exactly one box must appear, carrying this message.
        Assert.Equal(new[] { "Called PublicClass.PublicMethod()" }, Dialogs.Answer(PublicClass.PublicMethod));
    }

    [Fact]
    public void CallerReachesTheProtectedFriendTest()
    {
        Assert.Equal(new[] { "Test" }, Dialogs.Answer(HasProtectedFriend.Caller));
    }
}
