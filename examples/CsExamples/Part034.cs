using System;

/// <summary>034 RaisesEvent: subscribes to RaiseTest.SendString and calls Test, which sends "RaisesEvent.Test".</summary>
public static class Part034
{
    public static void Run()
    {
        var raiser = new RaisesEvent.RaiseTest();
        raiser.SendString += text => Console.WriteLine("SendString: " + text);
        raiser.Test();
    }
}
