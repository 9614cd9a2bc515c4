' Models a set around an AxMediaPlayer control. Power flips a flag, then shows and plays or stops
' and hides the player. The channel is held as text such as "02", and its number picks a video
' file from a ten-entry table. A new channel plays when it is set while the set is on. Channel
' stepping, volume and Display do nothing while off, but digit entry is still drawn on the player.
Imports AxMediaPlayer

Public Class Television
	Implements Control

	Public Event PowerChange(ByVal IsOn As Boolean) Implements Control.PowerChange

	' Private member variables
	Private FDisplay As AxMediaPlayer.AxMediaPlayer
	Private FChannel As String = "02"
	Private FIsOn As Boolean = False

	Public ReadOnly Property IsOn() As Boolean
		Get
			Return FIsOn
		End Get
	End Property

	' Constructor
	Public Sub New(ByVal Display As AxMediaPlayer.AxMediaPlayer)
		FDisplay = Display
	End Sub

	Public Sub Power() Implements Control.Power
		' Xor True flips the flag, then Changed raises the event and starts or stops playback.
		FIsOn = FIsOn Xor True
		Changed()
	End Sub

	Public Sub ChannelDown() Implements Control.ChannelDown
		ChangeChannel(-1)
	End Sub

	Public Sub ChannelUp() Implements Control.ChannelUp
		ChangeChannel(1)
	End Sub

	Public Sub VolumeDown() Implements Control.VolumeDown
		ChangeVolume(-50)
	End Sub

	Public Sub VolumeUp() Implements Control.VolumeUp
		ChangeVolume(50)
	End Sub

	Public Sub SelectChannel(ByVal Value As String) Implements Control.SelectChannel
		' A static buffer persists between calls and collects keypad digits until two have been
		' entered.
		Static SelectedChannel As String

		SelectedChannel += Value
		Display(SelectedChannel)

		' Example: "0" then "5" gives "05", which is valid, so channel 5 is set, while "1" then
		' "2" gives 12, which is rejected. Either way the buffer is cleared.
		If SelectedChannel.Length >= 2 Then
			If Me.ValidChannel(SelectedChannel) Then
				Me.Channel = SelectedChannel
			End If

			SelectedChannel = ""
		End If
	End Sub

	Public Sub Display(ByVal Value As String)
		' Draws onto the player's surface at 10,10 in its font, and the text is not stored
		' anywhere.
		Using G As Graphics = FDisplay.CreateGraphics()
			G.DrawString(Value, FDisplay.Font, Brushes.GreenYellow, 10, 10)
		End Using
	End Sub

	Public Sub Display() Implements Control.Display
		If IsOff() Then Exit Sub

		Display(FChannel)
	End Sub

	Public Property Channel() As String Implements Control.Channel
		Get
			Return FChannel
		End Get

		Set(ByVal Value As String)
			FChannel = Value

			' While the set is off, the value is only stored and is played at the next TurnOn.
			If IsOn Then NewChannel()
		End Set
	End Property

	Protected Overridable Sub OnPowerChange()
		RaiseEvent PowerChange(IsOn)
	End Sub

	Private Function IntegerChannel() As Integer
		Return CType(FChannel, Integer)
	End Function

	Private Sub ChangeChannel(ByVal Amount As Integer)
		If IsOff() Then Exit Sub

		Dim NewChannel As Integer = CType(FChannel, Integer) + Amount

		' Wraps within 2 to 9: "09" plus 1 gives 10, so the result is "02", and "02" minus 1 gives
		' 1, so the result is "09". Otherwise a zero is prefixed, so 4 becomes "04".
		Select Case NewChannel
			Case Is < 2
				Me.Channel = "09"
			Case Is > 9
				Me.Channel = "02"
			Case Else
				Me.Channel = "0" + CType(NewChannel, String)
		End Select
	End Sub

	Private Sub Changed()
		OnPowerChange()

		If IsOn Then
			TurnOn()
		Else
			TurnOff()
		End If
	End Sub

	Private Function IsOff() As Boolean
		Return IsOn Xor True
	End Function

	Private Sub TurnOff()
		FDisplay.Stop()
		FDisplay.Hide()
	End Sub

	Private Function GetChannelFile() As String
		Return GetChannelFile(FChannel)
	End Function

	Private Function Exists(ByVal FileName As String) As Boolean
		Return System.IO.File.Exists(FileName)
	End Function

	Private Sub Play(ByVal FileName As String)
		' A missing file, including the empty name from a failed lookup, leaves the player
		' stopped.
		Select Case Exists(FileName)
			Case False
				Exit Sub
		End Select

		' Draws the channel number, then loads and plays the file, and any exception from the
		' control is caught and ignored.
		Try
			Me.Display()
			FDisplay.FileName = FileName
			FDisplay.Play()
		Catch
		End Try
	End Sub

	Private Sub NewChannel()
		FDisplay.Stop()
		FDisplay.Show()
		Play(GetChannelFile())
	End Sub

	Private Function GetChannelFile(ByVal Value As String) As String
		Static Channels As String() = {"radar.avi", _
																"radar.avi", _
																"clock.avi", _
																"globe.avi", _
																"radar.avi", _
																"fox.avi", _
																"speedis.avi", _
																"radar.avi", _
																"valve.avi", _
																"radar.avi"}

		Dim ChannelIndex As Integer

		Try
			' The channel number is the array index, so "05" selects the sixth entry. Non-numeric
			' text or an index outside 0 to 9 lands in the catch and gives an empty name.
			ChannelIndex = CType(Value, Integer)

			GetChannelFile = "c:\temp\channels\" + Channels(ChannelIndex)
		Catch
			GetChannelFile = ""
		End Try
	End Function

	Private Sub TurnOn()
		NewChannel()
	End Sub

	Private Sub ChangeVolume(ByVal Value As Integer)
		If IsOff() Then Exit Sub

		Try
			' Steps by 50 either way, and any exception from the control is ignored.
			FDisplay.Volume += Value
		Catch
		End Try
	End Sub

	Private Function ValidChannel(ByVal Value As Integer) As Boolean
		' Accepts 2 through 9, the same range ChangeChannel wraps within.
		Return Value > 1 And Value < 10
	End Function

	Private Function ValidChannel(ByVal Value As String) As Boolean
		Return Me.ValidChannel(CType(Value, Integer))
	End Function

End Class
