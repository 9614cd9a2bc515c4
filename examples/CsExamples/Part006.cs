using System;

/// <summary>006 ClassLibrary1: subscribes to RaiseTest.SendString and calls Test, which sends "RaisesEvent.Test".</summary>
public static class Part006
{
    public static void Run()
    {
        var raiser = new ClassLibrary1.RaiseTest();
        raiser.SendString += text => Console.WriteLine("SendString: " + text);
        raiser.Test();
    }
}
