''' <summary>Runs the example of one Visual Basic library part: VbExamples NNN runs class PartNNN's Run().</summary>
Module Program

    <STAThread()>
    Function Main(ByVal args As String()) As Integer
        Dim example As Type = Nothing
        If args.Length = 1 Then example = Type.GetType("Part" & args(0))
        If example Is Nothing Then
            Console.Error.WriteLine("usage: VbExamples NNN   (the part number of a Visual Basic library)")
            Return 2
        End If
        example.GetMethod("Run").Invoke(Nothing, Nothing)
        Return 0
    End Function

End Module
