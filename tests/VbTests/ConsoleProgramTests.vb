Imports Xunit

Public Class ConsoleProgramTests

    <Fact>
    Public Sub MonitorDemoPrintsTheArrayAsItIsSorted()
        Using p = Run.Start(GetType(MonitorDemo.MonitorDemo).Assembly)
            Dim expected = 0
            Do
                Dim line = p.StandardOutput.ReadLine()
                Assert.Equal("Sorted: " & expected, line)
                expected += 1
            Loop Until expected > 1000
            ' Main waits for a line before it ends.
            p.StandardInput.WriteLine()
            Assert.True(p.WaitForExit(20000))
        End Using
    End Sub

    <Fact>
    Public Sub AbstractDataTypesDemoesQueueAndSetRange()
        Dim text = Run.Output(GetType(AbstractDataTypes.Module1).Assembly)
        Assert.Equal("One|Two|0|1|2|3|4|Contains 3? True|", text.Replace(vbLf, "|"))
    End Sub

End Class
