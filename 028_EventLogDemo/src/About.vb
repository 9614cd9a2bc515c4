''' <summary>
''' Builds a fixed multi-line credits string and shows it in an information message box with a
''' single OK button; callers only ever invoke ShowAbout.
''' </summary>
Public Class About
    Private Shared Function AboutMessage() As String
        Return "Event Log Demo" & vbCrLf & "Example Press Visual Basic.Net Guide" & vbCrLf & _
            "Copyright (c) 2001. All Rights Reserved." & vbCrLf & "By Jane Doe. jdoe@mail.example"
    End Function

    Public Shared Sub ShowAbout()
        MessageBox.Show(AboutMessage, "About", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
