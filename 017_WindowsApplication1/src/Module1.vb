''' <summary>
''' Shows a boxed string's runtime type name, and narrows a Long into an Integer.
''' </summary>
Module Module1
    Sub Test()
        Dim o As Object = "Module1"

        MsgBox(o.GetType().Name)
    End Sub

    Sub TestStrictMode()
        Dim i As Integer = 5

        Dim l As Long = 100000000000

        i = l
        MsgBox(i)
    End Sub
End Module
