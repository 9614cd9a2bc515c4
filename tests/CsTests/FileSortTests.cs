/*
 * Checks the FileSort program in two ways: it is run as a separate mono process, and its Sorter
 * and comparer are called directly. The tests check that each listed file's lines are written
 * sorted into a tmp*.tmp file in the work folder's parent, and that a quoted name with a space
 * stays one argument. They also check that comparison uses the whole line and that Sort reports
 * the file it created. Each file test builds a fresh folder holding work/a.txt and work/b.txt, so
 * the parent holds only the sorted output.
 */
using System;
using System.IO;
using System.Linq;
using System.Threading;
using FileSort;
using Xunit;

/// <summary>056 FileSort: sorts each listed file into a new file beside the working folder, or prints the usage.</summary>
public class FileSortTests
{
    /// <summary>
    /// The root is a random folder under the temp path, so output from other runs cannot match the
    /// tmp*.tmp search; these tests do not delete it.
    /// </summary>
    static DirectoryInfo NewFolderWithWork()
    {
        var root = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()));
        var work = root.CreateSubdirectory("work");
        File.WriteAllLines(Path.Combine(work.FullName, "a.txt"), new[] { "pear", "fig", "apple", "kiwi" });
        File.WriteAllLines(Path.Combine(work.FullName, "b.txt"), new[] { "2", "1" });
        return root;
    }

    [Fact]
    public void ShowsTheUsage()
    {
        Assert.Equal(Help.Usage() + "\n", Run.Output(typeof(Sorter).Assembly, "-h"));
    }

    [Fact]
    public void WritesEachListedFileSortedIntoTheParentFolder()
    {
        var root = NewFolderWithWork();
        // missing.txt and the empty item between ", " name no file and are skipped.
        Run.Output(typeof(Sorter).Assembly, "a.txt, missing.txt,b.txt", dir: Path.Combine(root.FullName, "work"));
        // Each output file is joined into one string and the strings are sorted, because GetFiles
        // returns the two outputs in no fixed order.
        var sorted = root.GetFiles("tmp*.tmp").Select(f => string.Join(" ", File.ReadAllLines(f.FullName))).OrderBy(s => s);
        Assert.Equal(new[] { "1 2", "apple fig kiwi pear" }, sorted);
    }

    [Fact]
    public void KeepsAQuotedPathWithASpaceWhole()
    {
        var root = NewFolderWithWork();
        File.Move(Path.Combine(root.FullName, "work", "a.txt"), Path.Combine(root.FullName, "work", "a b.txt"));
        Run.Output(typeof(Sorter).Assembly, "\"a b.txt\"", dir: Path.Combine(root.FullName, "work"));
        Assert.Equal("apple fig kiwi pear", string.Join(" ", File.ReadAllLines(root.GetFiles("tmp*.tmp").Single().FullName)));
    }

    [Theory]
    [InlineData("abcZ", "abcA", 1)]   // past the first three characters
    [InlineData("ab", "abc", -1)]        // shorter than three
    public void ComparesTheWholeLines(string x, string y, int sign)
    {
        Assert.Equal(sign, Math.Sign(new FileSort.StringComparer().Compare(x, y)));
    }

    [Fact]
    public void ReportsTheSortedFileItCreates()
    {
        var root = NewFolderWithWork();
        var output = new StringWriter();
        // Sort runs in this process, so the working folder and Console.Out are swapped here and
        // restored in finally, even if Sort throws.
        var (dir, stdout) = (Environment.CurrentDirectory, Console.Out);
        try
        {
            Environment.CurrentDirectory = Path.Combine(root.FullName, "work");
            Console.SetOut(output);
            Sorter.Sort("a.txt");
            // Polls up to 100 times at 50 ms, about five seconds, because Sort can return before
            // the report is written.
            for (var i = 0; i < 100 && !Text().Contains("Created"); i++) Thread.Sleep(50);
        }
        finally
        {
            Environment.CurrentDirectory = dir;
            Console.SetOut(stdout);
        }
        Assert.Contains("Created: " + root.GetFiles("tmp*.tmp").Single().FullName + "\n", Text());

        // Console.Out locks itself while the watcher's thread writes.
        string Text() { lock (Console.Out) return output.ToString(); }
    }
}
