Partial Public Class Form1
  Inherits System.Windows.Forms.Form
  Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
  Friend WithEvents FileSystemWatcher1 As System.IO.FileSystemWatcher

  'Form overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.Container

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.Button1 = New System.Windows.Forms.Button
    Me.TextBox2 = New System.Windows.Forms.TextBox
    Me.TextBox1 = New System.Windows.Forms.TextBox
    Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher
    CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(280, 192)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(88, 32)
    Me.Button1.TabIndex = 1
    Me.Button1.Text = "Sort-->"
    '
    'TextBox2
    '
    Me.TextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
      Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TextBox2.Location = New System.Drawing.Point(384, 0)
    Me.TextBox2.Multiline = True
    Me.TextBox2.Name = "TextBox2"
    Me.TextBox2.Size = New System.Drawing.Size(256, 464)
    Me.TextBox2.TabIndex = 0
    Me.TextBox2.Text = "TextBox2"
    '
    'TextBox1
    '
    Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
      Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.TextBox1.Multiline = True
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.Size = New System.Drawing.Size(256, 464)
    Me.TextBox1.TabIndex = 0
    Me.TextBox1.Text = "TextBox1"
    '
    'FileSystemWatcher1
    '
    Me.FileSystemWatcher1.EnableRaisingEvents = True
    Me.FileSystemWatcher1.NotifyFilter = CType(((System.IO.NotifyFilters.FileName Or System.IO.NotifyFilters.DirectoryName) _
      Or System.IO.NotifyFilters.LastWrite), System.IO.NotifyFilters)
    Me.FileSystemWatcher1.SynchronizingObject = Me
    '
    'Form1
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
    Me.ClientSize = New System.Drawing.Size(640, 472)
    Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox2, Me.Button1, Me.TextBox1})
    Me.Name = "Form1"
    Me.Text = "Sorter Demo"
    CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
End Class
