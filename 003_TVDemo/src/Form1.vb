' Windows Form acting as the remote's keypad. On load it builds a Television drawn on the Tube
' player and wraps it in a RemoteControl. Each button click is then forwarded to that remote.
' Power changes come back through the remote's PowerChange event and recolour the power button.
Partial Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

  Private FTV As Television
  Private FRemote As RemoteControl

  Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Order matters: the remote needs the television first, and the handler is attached once both
    ' exist so the first power press is reported.
    FTV = New Television(Tube)
    FRemote = New RemoteControl(FTV)
    AddHandler FRemote.PowerChange, AddressOf OnPowerChange
  End Sub

  Private Sub VolumeDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VolumeDown.Click
    FRemote.VolumeDown()
  End Sub

  Private Sub ButtonPower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPower.Click
    FRemote.Power()
  End Sub

  Private Sub UpChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpChannel.Click
    FRemote.ChannelUp()
  End Sub

  Private Sub ChannelDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChannelDown.Click
    FRemote.ChannelDown()
  End Sub

  Private Sub VolumeUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VolumeUp.Click
    FRemote.VolumeUp()
  End Sub

  Private Sub ButtonDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDisplay.Click
    FRemote.Display()
  End Sub

  ''' <summary>
  ''' Receives the state after the toggle, so green means the set is now on.
  ''' </summary>
  Private Sub OnPowerChange(ByVal IsOn As Boolean)
    If IsOn Then
      ButtonPower.ForeColor = Color.Green
    Else
      ButtonPower.ForeColor = Color.LightCoral
    End If
  End Sub

  Private Sub SelectChannel(ByVal Channel As String)
    FRemote.SelectChannel(Channel)
  End Sub

  ''' <summary>
  ''' One handler serves all ten digit buttons, and each button's caption is the digit passed on, so
  ''' the captions must stay single digits.
  ''' </summary>
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button0.Click, Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
    SelectChannel(CType(sender, Button).Text)
  End Sub

End Class
