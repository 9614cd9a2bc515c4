' Sorts the lines of a text file named on the command line. Main checks that the argument names an
' existing file and is not a help request. Sorter then reads every line into a list, sorts it with
' a culture-sensitive whole-line comparer, logs the sort time to debug output, and writes the
' result to a fixed file. Otherwise, usage text goes to the console. Read must come before Sort
' and Write, because all three share the same list.
Imports System.IO

Public Class Main
  Private Shared Function ValidCommandLine(ByVal CommandLine As String) As Boolean
    Return Sorter.Valid(CommandLine)
  End Function
  Public Shared Sub Process(ByVal CommandLine As String)
    Dim Invert As Boolean = True
    ' Xor with True negates WantsHelp, so sorting runs only for an existing file with no help
    ' switch. And evaluates both sides.
    If ValidCommandLine(CommandLine) And (Help.WantsHelp(CommandLine) Xor Invert) Then
      Dim S As New Sorter(CommandLine)
      S.Run()
    Else
      Help.Show()
    End If
  End Sub
  Public Shared Sub Main()
    Process(Command())
  End Sub
End Class
Public Class Sorter
  Private FFileName As String
  Private FData As New ArrayList()
  Public Property Data() As ArrayList
    Get
      Return FData
    End Get
    Set(ByVal Value As ArrayList)
      ' Assigning the same instance leaves the data untouched. Otherwise the old list is cleared
      ' and a shallow copy of Value is stored.
      If Not FData.Equals(Value) Then
        FData.Clear()
        FData = Value.GetRange(0, Value.Count)
      End If
    End Set
  End Property
  Public Property FileName() As String
    Get
      Return FFileName
    End Get
    Set(ByVal Value As String)
      FFileName = Value
    End Set
  End Property
  Public Sub New(ByVal AFileName As String)
    MyBase.New()
    FFileName = AFileName
  End Sub
  Public Sub Read()
    Dim TextIn As TextReader = File.OpenText(FFileName)
    Try
      ' Peek returns -1 at the end of the stream, so an empty file adds nothing. Lines are
      ' appended after any that were already read.
      Do While TextIn.Peek <> -1
        FData.Add(TextIn.ReadLine)
      Loop
    Finally
      TextIn.Close()
    End Try
  End Sub
  Public Sub TimedSort()
    Dim StartTime As Double = Timer
    Sort()
    Debug.WriteLine("Elapsed milliseconds: " & Timer - StartTime)
  End Sub
  Public Sub Sort()
    FData.Sort(New StringComparer)
  End Sub
  Public Sub Write()
    Dim TextOut As TextWriter = File.CreateText("..\Herrick.txt")
    Dim Enumerator As IEnumerator = FData.GetEnumerator()
    Try
      Do While Enumerator.MoveNext
        TextOut.WriteLine(Enumerator.Current)
      Loop
    Finally
      TextOut.Close()
    End Try
  End Sub
  Public Sub Run()
    Read()
    TimedSort()
    Write()
  End Sub
  Public Shared Function Valid(ByVal CommandLine As String) As Boolean
    Return File.Exists(CommandLine)
  End Function
End Class
Public Class Help
  Private Shared Function ContainsHelpSwitch(ByVal CommandLine As String) As Boolean
    ' Only the -? test is case-sensitive, and an empty command line also counts as a help request.
    Return CommandLine.IndexOf("-?") > -1 Or _
      CommandLine.ToUpper.IndexOf("-H") > -1 Or _
      CommandLine.ToUpper.IndexOf("-HELP") > -1 Or _
      CommandLine = ""
  End Function
  Public Shared Function WantsHelp(ByVal CommandLine As String) As Boolean
    Return ContainsHelpSwitch(CommandLine)
  End Function
  Public Shared Function Usage() As String
    Return "Usage: filesort filename.txt | [-h,-?-help] " & ControlChars.CrLf & _
      "Sorts lines of text in file" & ControlChars.CrLf & _
      "-h|-?-help - Displays the help message" & ControlChars.CrLf
  End Function
  Public Shared Sub Show()
    Console.WriteLine(Usage)
  End Sub
End Class
Public Class StringComparer
  Implements IComparer
  Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
    ' Compares the whole lines.
    Return String.Compare(x.ToString, y.ToString)
  End Function
End Class
