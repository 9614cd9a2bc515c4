Imports System.Reflection
Imports Xunit

''' <summary>
''' xUnit creates a new instance for each test and disposes it afterwards, so every test gets its
''' own freshly loaded form.
''' </summary>
Public Class MenuDemoTests
    Implements IDisposable

    Private ReadOnly Form As New MenuDemo.Form1()

    Public Sub New()
        ' Load adds Help/About and plugs 002's AdvancedShape into Tools/Draw.
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub

    ''' <summary>Asks an owner-drawn item for its size and has it draw itself into a picture, as the menu does.</summary>
    Private Shared Function DrawItem(ByVal item As MenuItem) As Bitmap
        ' Measures before drawing, as a menu does, and requires the item to ask for exactly 60 ×
        ' 20. That way the drawing fills the bitmap and the pixel checks hit known places.
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim picture As New Bitmap(60, 20)
        Using g = Graphics.FromImage(picture)
            Dim measure As New MeasureItemEventArgs(g, item.Index)
            GetType(MenuItem).GetMethod("OnMeasureItem", flags).Invoke(item, {measure})
            Assert.Equal(New Size(60, 20), New Size(measure.ItemWidth, measure.ItemHeight))
            Dim e As New DrawItemEventArgs(g, SystemFonts.MenuFont, New Rectangle(0, 0, 60, 20), item.Index, DrawItemState.None)
            GetType(MenuItem).GetMethod("OnDrawItem", flags).Invoke(item, {e})
        End Using
        Return picture
    End Function

    <Theory>
    <InlineData("Rectangle", 30, 4, "Red", "Menu Demo Application")>
    <InlineData("Ellipse", 30, 3, "Orange", "None Ellipse")>
    <InlineData("Triangle", 30, 18, "Yellow", "None Triangle")>
    Public Sub DrawItemsDrawTheirShape(ByVal name As String, ByVal x As Integer, ByVal y As Integer, ByVal colour As String, ByVal title As String)
        Dim item = Form.MenuItemDraw.MenuItems.Cast(Of MenuItem)().Single(Function(m) m.Text = name)
        Using picture = DrawItem(item)
            ' One pixel of the shape must have the item's colour, for example red at (30, 4) for
            ' Rectangle.
            Assert.Equal(Color.FromName(colour).ToArgb(), picture.GetPixel(x, y).ToArgb())
        End Using
        ' The title is read after the item has drawn. It is the application's title for Rectangle
        ' and "None" plus the shape's name for the others.
        Assert.Equal(title, Form.Text)
        ' A click draws the shape on the form.
        item.PerformClick()
    End Sub

    <Fact>
    Public Sub TheContextMenusTriangleDrawsOnTheForm()
        ' The tests below rely on ContextMenu1 being the form's context menu.
        Assert.Same(Form.ContextMenu1, Form.ContextMenu)
        ' Pumps for 200 ms so the form finishes painting first; a later repaint would cover the
        ' triangle.
        MessagePump.PumpUntil(Function() False, 200)
        Form.MenuItem7.PerformClick()
        ' The triangle's base runs along y = 148, from x = 52 to 98.
        Using screen As New Bitmap(1, 1)
            Using g = Graphics.FromImage(screen)
                ' Copies the single screen pixel at client point (75, 148), which lies on the
                ' triangle's base between x = 52 and 98.
                g.CopyFromScreen(Form.PointToScreen(New Point(75, 148)), Point.Empty, New Size(1, 1))
            End Using
            Assert.Equal(Color.Yellow.ToArgb(), screen.GetPixel(0, 0).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub PentagonIsPluggedIntoToolsDraw()
        ' Index 3 follows the three built-in shapes; Load adds the Pentagon item there.
        Dim pentagon = Form.MenuItemDraw.MenuItems(3)
        Assert.Equal("Pentagon", pentagon.Text)
        pentagon.PerformClick()
    End Sub

    <Fact>
    Public Sub HelpAboutShowsTheAboutBox()
        Dim about = Form.MenuItemHelp.MenuItems.Cast(Of MenuItem)().Single()
        Assert.Equal({"Menu Demo" & vbCrLf & "Example Press VB.NET Unleashed" & vbCrLf & "Written by Jane Doe. Copyright (c) 2001."}, Dialogs.Answer(Sub() about.PerformClick()))
    End Sub

    <Fact>
    Public Sub FileExitClosesTheForm()
        Form.MenuItem4.PerformClick()
        ' Application.Exit posts a quit message: let it go by before the next test.
        MessagePump.PumpUntil(Function() False, 200)
        Assert.True(Form.IsDisposed)
    End Sub

End Class
