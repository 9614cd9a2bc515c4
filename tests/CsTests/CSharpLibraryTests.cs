/*
 * Checks MyMath.Add with an int and a double: 2 + 3.5 gives 5.5.
 */
using CSharpLibrary;
using Xunit;

/// <summary>047 CSharpLibrary: MyMath.Add.</summary>
public class CSharpLibraryTests
{
    [Fact]
    public void AddAddsTwoNumbers()
    {
        Assert.Equal(5.5, MyMath.Add(2, 3.5));
    }
}
