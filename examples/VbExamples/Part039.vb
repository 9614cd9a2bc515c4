Imports System.Threading

''' <summary>039 ThreadStaticDemo: three threads each call Increment twice; only a thread's first call adds to Count.</summary>
Public Class Part039

    Public Shared Sub Run()
        Dim threads(2) As Thread
        For n = 0 To 2
            threads(n) = New Thread(Sub()
                                        ThreadStaticDemo.ThreadStaticDemo.Instance().Increment()
                                        ThreadStaticDemo.ThreadStaticDemo.Instance().Increment()
                                    End Sub)
            threads(n).Start()
        Next
        For Each t In threads
            t.Join()
        Next
    End Sub

End Class
