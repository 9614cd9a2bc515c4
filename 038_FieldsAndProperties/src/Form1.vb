' Windows form that drives each demo class from control events: a temperature spinner, a throttle
' track bar and five buttons. The stove, fuel system and string objects are form fields created
' with the form, so their state lasts across events. Button4 and Button5 create short-lived
' objects inside their handlers instead.
Imports System.Threading

Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Entry point: runs the message loop for a new form on a single-threaded apartment thread, as
    ''' Windows Forms needs.
    ''' </summary>
    <STAThread()> Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    Dim AStove As Stove = New Stove
    Private Sub Temperature_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Temperature.ValueChanged
        AStove.Temperature = CType(sender, NumericUpDown).Value
    End Sub

    Dim AFuelSystem As FuelSystem = New FuelSystem
    Private Sub SetThrottle(ByVal Value As FuelSystem.ThrottleSetting)
        AFuelSystem.Throttle = Value
    End Sub
    Private Sub Throttle_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles Throttle.Scroll
        ' The track bar's Integer position is converted to the enum, so positions 0, 1 and 2
        ' become Idle, Cruise and Accelerate.
        SetThrottle(CType(sender, TrackBar).Value)
    End Sub

    Dim SomeStrings As Indexed = New Indexed
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Static keeps Index between clicks, and the Mod 3 step cycles it 0, 1, 2, 0 to match the
        ' three strings.
        Static Index As Integer = 0
        Button1.Text = SomeStrings.Strings(Index)
        Index = (Index + 1) Mod 3
    End Sub
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Gives One the position of Two, which swaps them: on the first click Names("Two") is 1,
        ' so the array becomes Two, One, Three, and the next click swaps them back.
        SomeStrings.Names("One") = SomeStrings.Names("Two")
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Four is not in the array, so the getter returns -1 and that is shown.
        MsgBox(SomeStrings.Names("Four"))
        ' The setter validates first: "Five" gives -1, outside 0 to 2, so it throws an
        ' IndexedException before Swap is reached, and its message is shown.
        Try
            SomeStrings.Names("Five") = 6
        Catch ex As IndexedException
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim AModifiers As PropertyModifiers = New PropertyModifiers
        ' The one-second pause makes ElapsedTime report roughly one second since construction.
        Thread.Sleep(1000)
        MsgBox(AModifiers.ElapsedTime.ToString)
        MsgBox(PropertyModifiers.Name)
        AModifiers = Nothing
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim Constructor As Constructor = New Constructor
        Constructor = Nothing
    End Sub

End Class
