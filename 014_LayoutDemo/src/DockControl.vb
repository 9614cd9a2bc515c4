''' <summary>
''' Lets a user re-dock another control at run time: six buttons each set the Dock property of the
''' control held in AControl. Each click handler passes one DockStyle value to SetDockStyle, which
''' assigns it. AControl must be set by the host before any click has an effect.
''' </summary>
Public Class DockControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The control whose docking the buttons change; it stays Nothing until the host assigns it.
    ''' </summary>
    Public AControl As System.Windows.Forms.Control

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub SetDockStyle(ByVal Style As DockStyle)
        Try
            ' Any exception is swallowed, so a click before AControl is assigned simply does
            ' nothing.
            AControl.Dock = Style
        Catch
        End Try
    End Sub

    Private Sub ButtonDockTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDockTop.Click
        Me.SetDockStyle(DockStyle.Top)
    End Sub
    Private Sub ButtonDockRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDockRight.Click
        Me.SetDockStyle(DockStyle.Right)
    End Sub
    Private Sub ButtonDockLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDockLeft.Click
        Me.SetDockStyle(DockStyle.Left)
    End Sub
    Private Sub ButtonDockBottom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDockBottom.Click
        Me.SetDockStyle(DockStyle.Bottom)
    End Sub
    Private Sub ButtonDockFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDockFill.Click
        Me.SetDockStyle(DockStyle.Fill)
    End Sub
    Private Sub ButtonDockNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDockNone.Click
        Me.SetDockStyle(DockStyle.None)
    End Sub

End Class
