extern alias ConsolePart;
using System.IO;
using ConsolePart::Console;
using Xunit;

/// <summary>011 Console: sorts a comma/space list from the command line or a prompt; an empty line logs the syntax.</summary>
public class ConsoleTests
{
    static string NewFolder() => Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName;

    [Fact]
    public void SortsTheListOnTheCommandLine()
    {
        // Comma and space both split, so "b, a" holds an empty item, which sorts first.
        Assert.Equal("\nC\na\nb\n", Run.Output(typeof(Sort).Assembly, "b, a,C", dir: NewFolder()));
    }

    [Fact]
    public void PromptsForTheListWithoutArguments()
    {
        Assert.Equal("Enter comma delimited list to sort:  x\ny\nz\n", Run.Output(typeof(Sort).Assembly, input: "z,y x\n", dir: NewFolder()));
    }

    [Fact]
    public void AnEmptyLineWritesTheSyntaxToErrorLogAndEnds()
    {
        var dir = NewFolder();
        Assert.Equal("Enter comma delimited list to sort:  ", Run.Output(typeof(Sort).Assembly, input: "\n", dir: dir));
        Assert.Equal("Syntax: console 1,2,3,4,...,n\n", File.ReadAllText(Path.Combine(dir, "error.log")));
    }

    [Theory]
    [InlineData("b B a A b", "A B a b b")] // ordinal: capitals first
    [InlineData("x", "x")]                 // one item: the outer loop never runs
    public void BubbleSortOrdersOrdinally(string items, string sorted)
    {
        var data = items.Split(' ');
        new Sort(data).BubbleSort();
        Assert.Equal(sorted.Split(' '), data);
    }
}
