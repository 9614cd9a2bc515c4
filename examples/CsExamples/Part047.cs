/*
 * Prints the result of CSharpLibrary's MyMath.Add for 2 and 3.5 to the console.
 */
using System;

/// <summary>047 CSharpLibrary: MyMath.Add.</summary>
public static class Part047
{
    public static void Run()
    {
        Console.WriteLine("MyMath.Add(2, 3.5) = " + CSharpLibrary.MyMath.Add(2, 3.5));
    }
}
