''' <summary>
''' On load, builds a DockControl aimed at Panel1 and adds it to the form, so its buttons re-dock
''' that panel.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim C As DockControl
        C = New DockControl

        C.AControl = Me.Panel1

        Controls.Add(C)
        ' Keeps the new control above Panel1, so the panel does not hide the buttons.
        C.BringToFront()
    End Sub

End Class
