/*
 * Checks that RaiseTest.Test sends its string to a SendString subscriber and still works without
 * subscribers.
 */
using ClassLibrary1;
using Xunit;

/// <summary>006 ClassLibrary1: RaiseTest.Test sends "RaisesEvent.Test" to SendString's subscribers.</summary>
public class ClassLibrary1Tests
{
    [Fact]
    public void TestSendsItsStringToASubscriber()
    {
        var sent = "";
        var raiser = new RaiseTest();
        raiser.SendString += s => sent += s;
        raiser.Test();
        Assert.Equal("RaisesEvent.Test", sent);
    }

    [Fact]
    public void TestSendsNothingWithoutSubscribers()
    {
        // Passes as long as Test throws nothing when SendString has no handler.
        new RaiseTest().Test();
    }
}
