/*
 * Checks the Loader sample in two parts. The first part runs the form's File/Open and File/Exit
 * menu items from the program's usual working folder. The second part tests LoaderClass, which
 * passes each line of a file to its OnText event. Those tests use a temp file to show that empty
 * lines do not stop reading and that a second Open throws.
 */
using System;
using System.IO;
using System.Linq;
using Xunit;

/// <summary>018 Loader: File/Open lists the lines of ..\E1101912 newest first, numbered; File/Exit closes.</summary>
public class LoaderTests
{
    // The data file sits in src/, and ./run starts the program in src/bin (its ..\ path needs MONO_IOMAP=all, as ./run sets).
    static readonly string WorkDir = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../018_Loader/src/bin"));

    [Fact]
    public void FileOpenListsTheLinesNewestFirstAndExitCloses()
    {
        // The form reads its data file by a relative path, so the directory is set before the menu
        // click and restored in finally.
        var saved = Environment.CurrentDirectory;
        Environment.CurrentDirectory = WorkDir;
        var form = new Loader.Form1();
        try
        {
            form.Show();
            form.MenuItem2.PerformClick();
            Assert.Equal("3: Third line\r\n2: Second line\r\n1: Loader sample data\r\n", form.TextBox1.Text);
            form.MenuItem4.PerformClick();
            Assert.True(form.IsDisposed);
        }
        finally
        {
            // Disposing again after Exit has closed the form does no harm; it still releases the
            // form if an assertion failed first.
            form.Dispose();
            Environment.CurrentDirectory = saved;
        }
    }

    [Fact]
    public void LoadingReadsPastEmptyLines()
    {
        var file = Path.GetTempFileName();
        File.WriteAllLines(file, new[] { "one", "two", "", "three" });
        var loader = new Loader.LoaderClass(file);
        var seen = new System.Collections.Generic.List<string>();
        // OnText takes one string per line, so List.Add subscribes directly; the loader is then
        // called in the order Open, Load, Dispose.
        loader.OnText += seen.Add;
        loader.Open();
        loader.Load();
        loader.Dispose();
        File.Delete(file);
        Assert.Equal(new[] { "one", "two", "", "three" }, seen);
    }

    [Fact]
    public void OpeningAnOpenFileAgainFails()
    {
        var file = Path.GetTempFileName();
        var loader = new Loader.LoaderClass(file);
        loader.Open();
        Assert.Equal("file is already open", Assert.Throws<ApplicationException>(() => loader.Open()).Message);
        loader.Dispose();
        File.Delete(file);
    }
}
