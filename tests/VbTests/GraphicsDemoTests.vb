Imports System.IO
Imports Xunit

Public Class GraphicsDemoTests

    ' Draw Text reads ../../Images/VBNET.jpg: start where ./run starts the program.
    Private Shared ReadOnly WorkDir As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../012_GraphicsDemo/src/bin"))

    Private Shared Function Item(ByVal menu As Menu, ByVal path As String) As MenuItem
        For Each name In path.Split("/"c)
            menu = menu.MenuItems.Cast(Of MenuItem)().Single(Function(m) m.Text = name)
        Next
        Return CType(menu, MenuItem)
    End Function

    ' What CreateGraphics draws is not kept, so these check that each item repaints the form
    ' (clearing the last drawing) and draws without an error.
    <Theory>
    <InlineData("&Draw/&Rectangle")>
    <InlineData("&Draw/&Ellipse")>
    <InlineData("&Draw/&Arc")>
    <InlineData("&Draw/&Text")>
    <InlineData("&Draw/&Icon")>
    <InlineData("&Draw/Graphics Path")>
    <InlineData("&Draw/Draw Pol&ygon")>
    <InlineData("&Draw/Draw Pi&e")>
    <InlineData("&Advanced Draw/&Bezier")>
    <InlineData("&Advanced Draw/GraphicsPath.Reverse")>
    Public Sub DrawItemsRepaintAndDraw(ByVal path As String)
        Dim saved = Environment.CurrentDirectory
        Environment.CurrentDirectory = WorkDir
        Try
            Using form As New GraphicsDemo.Form1()
                form.Show()
                Dim paints = 0
                AddHandler form.Paint, Sub() paints += 1
                Item(form.Menu, path).PerformClick()
                Assert.Equal(1, paints)
            End Using
        Finally
            Environment.CurrentDirectory = saved
        End Try
    End Sub

    <Fact>
    Public Sub FileExitClosesTheForm()
        Dim form As New GraphicsDemo.Form1()
        form.Show()
        Item(form.Menu, "&File/E&xit").PerformClick()
        ' Application.Exit posts a quit message: let it go by before the next test.
        MessagePump.PumpUntil(Function() False, 200)
        Assert.True(form.IsDisposed)
    End Sub

End Class
