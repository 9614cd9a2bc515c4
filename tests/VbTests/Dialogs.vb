Imports System.Collections.Generic
Imports System.Linq
Imports System.Reflection

''' <summary>Answers the modal dialogs and message boxes that an action shows, so a test never waits for a click.</summary>
Public Module Dialogs

    ''' <summary>
    ''' Runs the action on this thread and closes each modal form it shows with the result that
    ''' answer gives (OK by default); returns each dialog's text: a message box's message, else its caption.
    ''' </summary>
    Public Function Answer(ByVal action As Action, Optional ByVal answerWith As Func(Of Form, String, DialogResult) = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible AndAlso handled.Add(f)).ToArray()
                        Dim field = form.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                        Dim text = If(field IsNot Nothing, CStr(field.GetValue(form)), form.Text)
                        shown.Add(text)
                        form.DialogResult = If(answerWith Is Nothing, DialogResult.OK, answerWith(form, text))
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return shown
    End Function

End Module
