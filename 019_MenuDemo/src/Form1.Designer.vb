Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list. 
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not (components) Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer 
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemHelp As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemDraw As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemEllipse As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemRectangle As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemTriangle As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem

    ''' <summary> 
    ''' Required method for Designer support - do not modify 
    ''' the contents of this method with the code editor. 
    ''' </summary> 
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItemDraw = New System.Windows.Forms.MenuItem
        Me.MenuItemRectangle = New System.Windows.Forms.MenuItem
        Me.MenuItemEllipse = New System.Windows.Forms.MenuItem
        Me.MenuItemTriangle = New System.Windows.Forms.MenuItem
        Me.MenuItemHelp = New System.Windows.Forms.MenuItem
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItemHelp})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "Exit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemDraw})
        Me.MenuItem2.Text = "&Tools"
        '
        'MenuItemDraw
        '
        Me.MenuItemDraw.Index = 0
        Me.MenuItemDraw.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemRectangle, Me.MenuItemEllipse, Me.MenuItemTriangle})
        Me.MenuItemDraw.Text = "&Draw"
        '
        'MenuItemRectangle
        '
        Me.MenuItemRectangle.Index = 0
        Me.MenuItemRectangle.OwnerDraw = True
        Me.MenuItemRectangle.Text = "Rectangle"
        '
        'MenuItemEllipse
        '
        Me.MenuItemEllipse.Index = 1
        Me.MenuItemEllipse.OwnerDraw = True
        Me.MenuItemEllipse.Text = "Ellipse"
        '
        'MenuItemTriangle
        '
        Me.MenuItemTriangle.Index = 2
        Me.MenuItemTriangle.OwnerDraw = True
        Me.MenuItemTriangle.Text = "Triangle"
        '
        'MenuItemHelp
        '
        Me.MenuItemHelp.Index = 2
        Me.MenuItemHelp.Text = "&Help"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem7})
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 0
        Me.MenuItem7.Text = "&Triangle"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(16, 38)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(448, 359)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "Menu Demo Application"

    End Sub
End Class
