/*
 * Subscribes a lambda to RaiseTest's SendString event and calls Test. It checks that the string
 * arrives, and that after the same delegate is removed, nothing arrives.
 */
using RaisesEvent;
using Xunit;

/// <summary>034 RaisesEvent: RaiseTest.Test sends "RaisesEvent.Test" to SendString's subscribers.</summary>
public class RaisesEventTests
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
    public void TestSendsNothingOnceTheSubscriberIsRemoved()
    {
        var sent = "";
        // The handler is kept in a variable so that -= removes the same delegate that += added.
        RaiseTest.SendStringEventHandler handler = s => sent += s;
        var raiser = new RaiseTest();
        raiser.SendString += handler;
        raiser.SendString -= handler;
        raiser.Test();
        Assert.Equal("", sent);
    }
}
