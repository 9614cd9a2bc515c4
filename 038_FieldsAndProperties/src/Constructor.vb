''' <summary>
''' Holds no state; disposing it shows a "Dispose" message box.
''' </summary>
Public Class Constructor
    Implements IDisposable

    Sub New()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MsgBox("Dispose")
    End Sub

End Class
