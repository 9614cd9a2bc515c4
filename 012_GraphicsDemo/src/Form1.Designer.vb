Partial Class Form1
 Inherits System.Windows.Forms.Form

Public Sub New()
   MyBase.New()
   InitializeComponent()
End Sub

Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
   If disposing Then
      If Not (components Is Nothing) Then
         components.Dispose()
      End If
   End If
   MyBase.Dispose(disposing)
End Sub

 Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
 Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
 Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
 Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
 Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
 Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
 Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
 Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
 Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
 Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
 Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
 Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
 Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
 Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
 Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
 Private components As System.ComponentModel.IContainer

<System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
   Me.MenuItem11 = New System.Windows.Forms.MenuItem
   Me.MenuItem10 = New System.Windows.Forms.MenuItem
   Me.MenuItem13 = New System.Windows.Forms.MenuItem
   Me.MenuItem12 = New System.Windows.Forms.MenuItem
   Me.MainMenu1 = New System.Windows.Forms.MainMenu
   Me.MenuItem1 = New System.Windows.Forms.MenuItem
   Me.MenuItem2 = New System.Windows.Forms.MenuItem
   Me.MenuItem3 = New System.Windows.Forms.MenuItem
   Me.MenuItem4 = New System.Windows.Forms.MenuItem
   Me.MenuItem5 = New System.Windows.Forms.MenuItem
   Me.MenuItem6 = New System.Windows.Forms.MenuItem
   Me.MenuItem7 = New System.Windows.Forms.MenuItem
   Me.MenuItem8 = New System.Windows.Forms.MenuItem
   Me.MenuItem9 = New System.Windows.Forms.MenuItem
   Me.MenuItem14 = New System.Windows.Forms.MenuItem
   '
   'MenuItem11
   '
   Me.MenuItem11.Index = 7
   Me.MenuItem11.Text = "Draw Pi&e"
   '
   'MenuItem10
   '
   Me.MenuItem10.Index = 6
   Me.MenuItem10.Text = "Draw Pol&ygon"
   '
   'MenuItem13
   '
   Me.MenuItem13.Index = 0
   Me.MenuItem13.Text = "&Bezier"
   '
   'MenuItem12
   '
   Me.MenuItem12.Index = 2
   Me.MenuItem12.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem13, Me.MenuItem14})
   Me.MenuItem12.Text = "&Advanced Draw"
   '
   'MainMenu1
   '
   Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem12})
   '
   'MenuItem1
   '
   Me.MenuItem1.Index = 0
   Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
   Me.MenuItem1.Text = "&File"
   '
   'MenuItem2
   '
   Me.MenuItem2.Index = 0
   Me.MenuItem2.Text = "E&xit"
   '
   'MenuItem3
   '
   Me.MenuItem3.Index = 1
   Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem11})
   Me.MenuItem3.Text = "&Draw"
   '
   'MenuItem4
   '
   Me.MenuItem4.Index = 0
   Me.MenuItem4.Text = "&Rectangle"
   '
   'MenuItem5
   '
   Me.MenuItem5.Index = 1
   Me.MenuItem5.Text = "&Ellipse"
   '
   'MenuItem6
   '
   Me.MenuItem6.Index = 2
   Me.MenuItem6.Text = "&Arc"
   '
   'MenuItem7
   '
   Me.MenuItem7.Index = 3
   Me.MenuItem7.Text = "&Text"
   '
   'MenuItem8
   '
   Me.MenuItem8.Index = 4
   Me.MenuItem8.Text = "&Icon"
   '
   'MenuItem9
   '
   Me.MenuItem9.Index = 5
   Me.MenuItem9.Text = "Graphics Path"
   '
   'MenuItem14
   '
   Me.MenuItem14.Index = 1
   Me.MenuItem14.Text = "GraphicsPath.Reverse"
   '
   'Form1
   '
   Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
   Me.BackColor = System.Drawing.SystemColors.Window
   Me.ClientSize = New System.Drawing.Size(536, 472)
   Me.Menu = Me.MainMenu1
   Me.Name = "Form1"
   Me.Text = "Graphics Demo"

End Sub

End Class
