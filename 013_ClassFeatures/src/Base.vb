''' <summary>
''' Shared GetName returns the shared name string of Base's own protected nested class.
''' </summary>
Public Class Base
    Protected Class NestedClass
        Public Shared Name As String = "Base.NestedClass"
    End Class

    Shared Function GetName() As String
        Return Base.NestedClass.Name
    End Function
End Class
