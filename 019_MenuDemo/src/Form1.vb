' Builds a menu demo whose entries draw shapes, both inside the menu and on the form. The
' rectangle, triangle and ellipse entries size themselves in MeasureItem and paint their shape in
' DrawItem within the bounds they are given. Clicking an entry draws a larger shape onto the form
' through a temporary Graphics. On load, the form attaches its context menu, adds an About entry
' to the Help menu and plugs in one PluggableShape, whose item routes clicks to DoClick.
Option Explicit On 

Imports Drawing

Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment thread to run its message loop.
    ''' </summary>
    <System.STAThread()> Public Shared Sub Main() 'added shared
        System.Windows.Forms.Application.Run(New Form1())
    End Sub

#End Region

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        System.Windows.Forms.Application.Exit()
    End Sub

#Region "Owner draw"

    Private Sub MenuItemRectangle_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles MenuItemRectangle.DrawItem
        e.DrawBackground()
        Dim MyBounds As New System.Drawing.Rectangle
        MyBounds = e.Bounds
        ' Negative amounts shrink the box on every side, so a 60 by 20 entry becomes 54 by 12 and
        ' the outline stays clear of the entry's edge.
        MyBounds.Inflate(-3, -4)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Red, MyBounds)
    End Sub

    Private Sub MenuItemRectangle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemRectangle.Click
        ' Drawings made through CreateGraphics are not kept, so the next repaint of the form
        ' erases them.
        Using G As Graphics = CreateGraphics()
            G.DrawRectangle(System.Drawing.Pens.Black, New System.Drawing.Rectangle(50, 50, 50, 100))
        End Using
    End Sub
    Private Sub MenuItemRectangle_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles MenuItemRectangle.MeasureItem
        ' These sizes become the width and height of e.Bounds that the DrawItem handler later
        ' receives.
        e.ItemHeight = 20
        e.ItemWidth = 60
    End Sub

    Private Sub MenuItemTriangle_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles MenuItemTriangle.MeasureItem
        e.ItemHeight = 20
        e.ItemWidth = 60
    End Sub
#End Region

    Private Sub MenuItemEllipse_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles MenuItemEllipse.DrawItem
        ' Each repaint writes the item's current draw state and caption into the form's title, so
        ' hover and selection changes show up there.
        Text = e.State.ToString & " " & DirectCast(sender, MenuItem).Text
        e.DrawBackground()
        Dim MyBounds As New System.Drawing.Rectangle
        MyBounds = e.Bounds
        MyBounds.Inflate(-3, -3)

        e.Graphics.DrawEllipse(Pens.Orange, MyBounds)
    End Sub

    Private Sub MenuItemEllipse_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles MenuItemEllipse.MeasureItem
        e.ItemHeight = 20
        e.ItemWidth = 60
    End Sub
#Region "Add a context menu"
    Private Sub AddContextMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A right-click on the form shows ContextMenu1.
        Me.ContextMenu = ContextMenu1
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        ' Reuses the triangle handler, so this context menu entry draws the same triangle as the
        ' main menu item.
        MenuItemTriangle_Click(sender, e)
    End Sub
#End Region

    Private Sub MenuItemEllipse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemEllipse.Click
        Using G As Graphics = CreateGraphics()
            G.DrawEllipse(Pens.Blue, New System.Drawing.Rectangle(50, 50, 50, 100))
        End Using
    End Sub

    Private Sub MenuItemTriangle_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles MenuItemTriangle.DrawItem
        e.DrawBackground()
        Text = e.State.ToString & " " & DirectCast(sender, MenuItem).Text
        DrawTriangle(e.Graphics(), e.Bounds)
    End Sub

    Private Sub DrawTriangle(ByVal G As Graphics, ByVal Rect As Rectangle)
        Dim PP(2) As Point
        ' Rect.Width / 2 gives a Double that is rounded back to Integer. For Rect (50,50,50,100),
        ' the apex is (75,50) and the base corners are (52,148) and (98,148).
        Dim Middle As New System.Drawing.Point(Rect.X + (Rect.Width / 2), Rect.Y)
        Dim LL As New Point(Rect.X + 2, Rect.Y + Rect.Height - 2)
        Dim LR As New Point(Rect.X + Rect.Width - 2, Rect.Y + Rect.Height - 2)
        PP(0) = Middle : PP(1) = LL : PP(2) = LR
        G.DrawPolygon(Pens.Yellow, PP)
    End Sub

    Private Sub MenuItemTriangle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemTriangle.Click
        Using G As Graphics = CreateGraphics()
            DrawTriangle(G, New Rectangle(50, 50, 50, 100))
        End Using
    End Sub

    Private FPlug As PluggableShape

    Private Sub DoClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Nothing is drawn until Plugin has stored a shape without error.
        If FPlug Is Nothing Then Exit Sub
        Using G As Graphics = CreateGraphics()
            FPlug.Draw(G, New Rectangle(100, 100, 50, 100))
        End Using
    End Sub

    Private Sub Plugin(ByVal Plug As PluggableShape)
        Try
            FPlug = Plug
            ' If getting or adding the menu item throws, the Catch clears the field, so DoClick
            ' stays a no-op.
            MenuItemDraw.MenuItems.Add(FPlug.GetMenuItem(AddressOf DoClick))
        Catch
            FPlug = Nothing
        End Try
    End Sub

    Private Sub DoAbout(ByVal sender As Object, ByVal e As System.EventArgs)
        MsgBox("Menu Demo" & ControlChars.CrLf _
               & "Example Press VB.NET Unleashed" & ControlChars.CrLf _
               & "Written by Jane Doe. Copyright (c) 2001.", MsgBoxStyle.Information, "About")
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim M As New MenuItem("About")
        AddHandler M.Click, AddressOf DoAbout
        Me.MenuItemHelp.MenuItems.Add(M)
        ' Any failure inside Plugin is swallowed, so the form still loads without the plug-in's
        ' entry.
        Plugin(New AdvancedShape())
    End Sub
End Class
