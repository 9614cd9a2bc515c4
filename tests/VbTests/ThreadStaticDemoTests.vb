Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Xunit

''' <summary>039 ThreadStaticDemo: each thread adds to Count on its first Increment only.</summary>
Public Class ThreadStaticDemoTests

    <Fact>
    Public Sub EachThreadAddsToCountOnce()
        Dim output As New StringWriter()
        Dim stdout = Console.Out
        ' Console output is captured to read each Increment's line, and the real writer is
        ' restored in Finally.
        Console.SetOut(output)
        Try
            ' Two threads run one after the other: the first calls Increment twice, the second
            ' once. Join keeps their lines in that order.
            For Each calls In {2, 1}
                Dim t As New Thread(Sub()
                                        For n = 1 To calls
                                            ThreadStaticDemo.ThreadStaticDemo.Instance().Increment()
                                        Next
                                    End Sub)
                t.Start()
                t.Join()
            Next
        Finally
            Console.SetOut(stdout)
        End Try
        ' Thread numbers differ from run to run, so each one becomes N.
        Dim lines = Regex.Replace(output.ToString(), "Thread -?\d+", "Thread N")
        ' The first thread's two calls add 999999 and then 0, and the second thread's single call
        ' adds 999999. Each line ends with its own "|".
        Assert.Equal("Thread N added 999999 to count|Thread N added 0 to count|Thread N added 999999 to count|",
                     lines.Replace(vbLf, "|"))
    End Sub

End Class
