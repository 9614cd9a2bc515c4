Imports Xunit

Public Class LayoutDemoTests

    <Theory>
    <InlineData("ButtonDockTop", DockStyle.Top)>
    <InlineData("ButtonDockBottom", DockStyle.Bottom)>
    <InlineData("ButtonDockLeft", DockStyle.Left)>
    <InlineData("ButtonDockRight", DockStyle.Right)>
    <InlineData("ButtonDockFill", DockStyle.Fill)>
    <InlineData("ButtonDockNone", DockStyle.None)>
    Public Sub DockButtonsReDockThePanel(ByVal button As String, ByVal expected As DockStyle)
        Using form As New LayoutDemo.Form1()
            form.Show()
            ' Single throws unless the form holds exactly one DockControl.
            Dim dock = form.Controls.OfType(Of LayoutDemo.DockControl)().Single()
            ' Start from another style, so each button is seen to change it.
            form.Panel1.Dock = If(expected = DockStyle.Fill, DockStyle.None, DockStyle.Fill)
            ' Looks the button up by name among the DockControl's children; a missing name gives
            ' Nothing and the click then fails.
            CType(dock.Controls(button), Button).PerformClick()
            Assert.Equal(expected, form.Panel1.Dock)
        End Using
    End Sub

End Class
