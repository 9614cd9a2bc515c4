''' <summary>
''' Shows one message box with this module's name, then returns.
''' </summary>
Module Module2
    Sub Test()
        MsgBox("Module2")

    End Sub
End Module
