Imports System.Threading

Public Module _Utility

    ' Use the two subs below wrapped around calls to
    ' the IDE to prevent possible Thread was being aborted 
    ' exceptions when debugging a macro.

    Dim _CurrentThread As Thread

    ' To prevent "abort" exceptions, use this API prior
    ' to making calls to the IDE. Then call StopDebuggingStep2 
    ' after the API call has returned.
    Sub StopDebuggingStep1()
        _CurrentThread = Thread.CurrentThread
        _CurrentThread.Abort()
    End Sub

    ''' <summary>
    ''' Must run on the thread Step1 aborted while that abort is pending, or ResetAbort throws.
    ''' </summary>
    Sub StopDebuggingStep2()
        Thread.ResetAbort()
        _CurrentThread = Nothing
    End Sub

End Module
