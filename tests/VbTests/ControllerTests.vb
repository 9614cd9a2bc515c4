Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports Xunit

Public Class ControllerTests

    ''' <summary>
    ''' FindPoem runs once, when the class is first used, and walks up from the test's base
    ''' directory to the folder holding Samples.sln.
    ''' </summary>
    Private Shared ReadOnly Poem As String = FindPoem()

    Private Shared Function FindPoem() As String
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(dir, "Samples.sln"))
            dir = Path.GetDirectoryName(dir)
        Loop
        Return Path.Combine(dir, "025_Controller", "Herrick.txt")
    End Function

    Private Shared Function Lines(ByVal text As String) As String()
        ' Listing vbCrLf before vbLf takes a CRLF as one separator, so no stray carriage return
        ' stays on a line; RemoveEmptyEntries drops the empty entry after a trailing newline.
        Return text.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Private Shared Sub AssertSorted(ByVal expected As String(), ByVal actual As String())
        ' The expected order is the current culture's string order, not an ordinal one.
        Assert.Equal(expected.OrderBy(Function(l) l, StringComparer.CurrentCulture), actual)
    End Sub

    <Fact>
    Public Sub FormShowsTheFileOnLoadAndSortsItOnSort()
        Using form As New Controller.Form1()
            ' The form sorts the file named on its command line; the test host's own is not one.
            Dim sorter = CType(GetType(Controller.Form1).GetField("FSorter", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), Controller.Sorter)
            ' FSorter is private, so reflection sets its file name before Show raises Load.
            sorter.FileName = Poem
            form.Show()
            Dim poemLines = File.ReadAllLines(Poem)
            Assert.Equal(poemLines, Lines(form.TextBox1.Text))
            form.Button1.PerformClick()
            AssertSorted(poemLines, Lines(form.TextBox2.Text))
        End Using
    End Sub

    <Theory>
    <InlineData("poem.txt", True)>
    <InlineData("missing.txt", False)>
    <InlineData("poem-h.txt", False)>
    Public Sub CommandLineSortsAnExistingFileToHerrickOrShowsUsage(ByVal name As String, ByVal sorts As Boolean)
        ' Each case gets its own temporary root with a work folder under it; the poem is copied in
        ' under two names.
        Dim root = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "controller-" & Guid.NewGuid().ToString())).FullName
        Dim work = Directory.CreateDirectory(Path.Combine(root, "work")).FullName
        File.Copy(Poem, Path.Combine(work, "poem.txt"))
        File.Copy(Poem, Path.Combine(work, "poem-h.txt"))
        Dim saved = Environment.CurrentDirectory
        Dim console = System.Console.Out
        Dim output As New StringWriter()
        Try
            ' Process resolves names against the current directory, which the Finally restores
            ' along with the console writer.
            Environment.CurrentDirectory = work
            System.Console.SetOut(output)
            Controller.Main.Process(name)
        Finally
            System.Console.SetOut(console)
            Environment.CurrentDirectory = saved
        End Try
        ' Herrick.txt is expected in root, the parent of the working directory: "poem.txt" must
        ' create it and print no usage, while "missing.txt" and "poem-h.txt" must create nothing
        ' and print the usage line.
        Dim written = Path.Combine(root, "Herrick.txt")
        Assert.Equal(sorts, File.Exists(written))
        Assert.Equal(Not sorts, output.ToString().StartsWith("Usage: filesort filename.txt"))
        If sorts Then AssertSorted(File.ReadAllLines(Poem), File.ReadAllLines(written))
        ' Removes the root recursively, the work folder and any written file included.
        Directory.Delete(root, True)
    End Sub

End Class
