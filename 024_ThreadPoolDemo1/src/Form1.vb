Imports System.Threading.ThreadPool
Imports System.Threading

Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub UpdateTime()


        ' Allow only one thread into this 
        ' function at a time.
        SyncLock Me.Name

            ' Verify that the form thinks that
            ' it is on another thread.
            Debug.WriteLine(Me.InvokeRequired)

            ' Now is converted implicitly to a date-time string.
            Me.Text = Now
        End SyncLock
    End Sub
    ''' <summary>
    ''' Runs on a pool thread and never returns; Invoke runs each update on the form's thread, and
    ''' errors after closing are swallowed so the loop keeps going.
    ''' </summary>
    Private Sub TrackTime(ByVal State As Object)

        ' Loop continuously.
        Do

            ' Swallow any exceptions caused 
            ' by closing the form.
            Try

                ' Change the time.
                Me.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.UpdateTime))
            Catch
            End Try

            ' Sleep for a while.
            System.Threading.Thread.Sleep(500)
        Loop

    End Sub
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The loop occupies this pool thread until the process exits.
        QueueUserWorkItem(New WaitCallback(AddressOf TrackTime))
    End Sub

End Class
