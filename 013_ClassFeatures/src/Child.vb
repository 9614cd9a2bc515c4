''' <summary>
''' Shadows hides Base's nested class and GetName, so Child.GetName returns Child's nested name
''' while Base.GetName still returns Base's.
''' </summary>
Public Class Child
    Inherits Base

    Protected Shadows Class NestedClass
        Public Shared Name As String = "Child.NestedClass"
    End Class

    Shared Shadows Function GetName() As String
        Return Child.NestedClass.Name
    End Function
End Class
