' Logs window messages as text on a form that acts as a message filter, and defines two
' message-box handlers shaped for click and control events.
Imports System.Drawing
Imports System.Windows.Forms
'*******************************************************************************
'   Form1 Class
'*******************************************************************************
Public Class Form1
    Implements IMessageFilter

#Region "Form1"

    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub

    Private Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements IMessageFilter.PreFilterMessage

        Try
            ' Each filtered message's text is appended as a new line, so the box keeps a running
            ' log; if appending throws, the catch clears the box.
            RichTextBox1.Text &= m.ToString() & vbCrLf
        Catch
            RichTextBox1.Text = Nothing
        End Try

        ' Returning False lets every message continue to normal dispatch rather than being
        ' swallowed.
        Return False
    End Function

#End Region


#Region "EventHandlers"

    Private Sub MyClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("Dynamic Button Clicked")
    End Sub

    Private Sub ControlEvent(ByVal Sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs)
        ' Shows the name of the control carried by the event arguments.
        MsgBox(e.Control.Name)
    End Sub
#End Region

End Class
