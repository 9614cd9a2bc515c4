Imports System.Linq
Imports System.Threading
Imports Xunit

Public Class ConsoleProgramTests

    ''' <summary>
    ''' Main queues both on the pool, where either may come first: the printer waits for the
    ''' sorter to hold the array.
    ''' </summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub MonitorDemoPrintsTheArrayAsItIsSorted(ByVal sorterFirst As Boolean)
        Dim demo As New MonitorDemo.MonitorDemo
        demo.FillArray()
        Dim console = System.Console.Out
        Dim output As New IO.StringWriter()
        ' Both threads write through the redirected Console.Out; the Finally puts the original
        ' writer back even when a Join assert fails.
        System.Console.SetOut(output)
        Try
            Dim sorter As New Thread(AddressOf demo.SortArray) With {.IsBackground = True}
            Dim printer As New Thread(AddressOf demo.PrintArray) With {.IsBackground = True}
            ' The theory runs both orders: with sorterFirst the sorter starts and the printer 200
            ' ms later, otherwise the printer starts first, so each test sees the other thread
            ' arrive late.
            Dim first = If(sorterFirst, sorter, printer), second = If(sorterFirst, printer, sorter)
            first.Start(Nothing)
            Thread.Sleep(200)
            second.Start(Nothing)
            Assert.True(sorter.Join(5000))
            Assert.True(printer.Join(5000))
        Finally
            System.Console.SetOut(console)
        End Try
        ' Range(0, 1001) gives 1001 values, so the expected text is one "Sorted: i" line for each
        ' i from 0 through 1000, in ascending order.
        Dim expected = String.Concat(Enumerable.Range(0, 1001).Select(Function(i) "Sorted: " & i & Environment.NewLine))
        Assert.Equal(expected, output.ToString())
    End Sub

    <Fact>
    Public Sub AbstractDataTypesDemoesQueueAndSetRange()
        Dim text = Run.Output(GetType(AbstractDataTypes.Module1).Assembly)
        ' Each line feed becomes a bar, so the trailing bar comes from the output's final newline.
        Assert.Equal("One|Two|0|1|2|3|4|Contains 3? True|", text.Replace(vbLf, "|"))
    End Sub

End Class
