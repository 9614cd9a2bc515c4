' Shows a message, then launches the wizard file at a fixed path with a context array holding one
' GUID and an empty slot.
Imports System.Guid
Public Module Wizards
    Const Path As String = "C:\Program Files\Microsoft Visual Studio.NET\Vb7\VBProjectItems\Local Project Items\Wizard1.vsz"
    Public Sub RunWizard()
        Dim ContextGuid As Guid = New Guid("{164B10B9-B200-11D0-8C61-00A0C91E29D5}")
        Dim ContextParams As Object() = {ContextGuid, Nothing}
        MsgBox("Launching")
        DTE.LaunchWizard(Path, ContextParams)

    End Sub
End Module
