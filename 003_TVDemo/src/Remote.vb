''' <summary>
''' Defines the television command set and a RemoteControl that carries out each command by passing
''' it to the Television it was built with. Only Power adds behaviour: after the set toggles, the
''' remote raises its own PowerChange with the new state.
''' </summary>
Public Interface Control
	Event PowerChange(ByVal IsOn As Boolean)

	Sub Power()
	Sub VolumeUp()
	Sub VolumeDown()
	Sub ChannelUp()
	Sub ChannelDown()
	Sub SelectChannel(ByVal Value As String)
	Property Channel() As String
	Sub Display()
End Interface

Public Class RemoteControl
	Implements TVDemo.Control

	''' <summary>
	''' Form1 listens to this event, and it is raised only through OnPowerChange from Power.
	''' </summary>
	Public Event PowerChange(ByVal IsOn As Boolean) Implements Control.PowerChange

	' Private member variables
	Private FTV As Television

	' Events
	Protected Overridable Sub OnPowerChange()
		' IsOn is read at raise time, so the set must already have been toggled.
		RaiseEvent PowerChange(FTV.IsOn)
	End Sub

	' Constructors
	Public Sub New(ByVal TV As Television)
		FTV = TV
	End Sub

	Public Sub ChannelDown() Implements Control.ChannelDown
		FTV.ChannelDown()
	End Sub

	Public Sub ChannelUp() Implements Control.ChannelUp
		FTV.ChannelUp()
	End Sub

	Public Sub VolumeDown() Implements Control.VolumeDown
		FTV.VolumeDown()
	End Sub

	Public Sub VolumeUp() Implements Control.VolumeUp
		FTV.VolumeUp()
	End Sub

	Public Sub SelectChannel(ByVal Value As String) Implements Control.SelectChannel
		FTV.SelectChannel(Value)
	End Sub

	Public Property Channel() As String Implements Control.Channel
		Get
			Return FTV.Channel
		End Get

		Set(ByVal Value As String)
			FTV.Channel = Value
		End Set
	End Property

	Public Sub Display() Implements Control.Display
		FTV.Display()
	End Sub

	Public Sub Power() Implements Control.Power
		FTV.Power()
		' Runs after FTV.Power so the event reports the toggled state; for example, going from off
		' to on raises True.
		OnPowerChange()
	End Sub
End Class
