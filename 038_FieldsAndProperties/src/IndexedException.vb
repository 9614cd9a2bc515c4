''' <summary>
''' Application exception whose shared helper throws it with a message naming the rejected index.
''' </summary>
Public Class IndexedException
    Inherits ApplicationException

    Public Sub New(ByVal Str As String)
        MyBase.New(Str)
    End Sub

    Public Shared Sub ThrowException(ByVal Index As Integer)
        Throw New IndexedException(CStr(Index) & " is an invalid index")
    End Sub

End Class
