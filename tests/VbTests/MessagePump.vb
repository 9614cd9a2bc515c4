Imports System.Threading

''' <summary>Waits for a state that other threads bring about, pumping this thread's messages meanwhile.</summary>
Public Module MessagePump

    ''' <summary>Pumps messages until the condition holds or the time is up; returns the condition.</summary>
    Public Function PumpUntil(ByVal condition As Func(Of Boolean), Optional ByVal timeoutMs As Integer = 5000) As Boolean
        Dim watch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(20)
        Loop While watch.ElapsedMilliseconds < timeoutMs
        Return condition()
    End Function

End Module
