Imports System.Collections.Generic
Imports TVDemo
Imports Xunit

''' <summary>
''' 003 TVDemo: the remote drives the television, and the television drives its player. The real
''' player's window can't be made here, so the television gets a player that records its calls.
''' </summary>
Public Class TVDemoTests

    ''' <summary>Keeps what the television asks of its player instead of passing it to the ActiveX control.</summary>
    Private Class Player
        Inherits AxMediaPlayer.AxMediaPlayer

        Public Stops As Integer
        Public Shown As Boolean = True
        Private FVolume As Integer

        ' Show and Hide end here; Mono's AxHost can't do it without the control's window.
        Protected Overrides Sub SetVisibleCore(ByVal Value As Boolean)
            Shown = Value
        End Sub

        Public Overrides Sub [Stop]()
            Stops += 1
        End Sub

        Public Overrides Property Volume() As Integer
            Get
                Return FVolume
            End Get
            Set(ByVal Value As Integer)
                FVolume = Value
            End Set
        End Property
    End Class

    Private ReadOnly FPlayer As New Player()
    Private ReadOnly FTV As New Television(FPlayer)
    Private ReadOnly FRemote As New RemoteControl(FTV)

    <Fact>
    Public Sub PowerTogglesTheSetAndTellsTheRemotesListenerTheNewState()
        Dim states As New List(Of Boolean)
        AddHandler FRemote.PowerChange, Sub(IsOn) states.Add(IsOn)

        FRemote.Power()
        Assert.Equal({True}, states)
        Assert.True(FTV.IsOn)
        ' Turning on tunes the current channel, which first stops the player.
        Assert.Equal(1, FPlayer.Stops)

        FRemote.Power()
        Assert.Equal({True, False}, states)
        Assert.False(FTV.IsOn)
        ' Turning off stops and hides the player.
        Assert.Equal(2, FPlayer.Stops)
        Assert.False(FPlayer.Shown)
    End Sub

    <Theory>
    <InlineData("05", True, "06")>
    <InlineData("09", True, "02")>
    <InlineData("05", False, "04")>
    <InlineData("02", False, "09")>
    Public Sub ChannelButtonsStepWithinTwoToNine(ByVal start As String, ByVal up As Boolean, ByVal expected As String)
        FRemote.Power()
        FRemote.Channel = start
        If up Then FRemote.ChannelUp() Else FRemote.ChannelDown()
        Assert.Equal(expected, FRemote.Channel)
    End Sub

    <Fact>
    Public Sub VolumeButtonsStepByFifty()
        FRemote.Power()
        FRemote.VolumeUp()
        FRemote.VolumeUp()
        FRemote.VolumeDown()
        Assert.Equal(50, FPlayer.Volume)
    End Sub

    <Fact>
    Public Sub ChannelAndVolumeButtonsDoNothingWhileOff()
        ' A channel chosen while off is only kept: the player is not started.
        FRemote.Channel = "05"
        FRemote.ChannelUp()
        FRemote.ChannelDown()
        FRemote.VolumeUp()
        Assert.Equal("05", FRemote.Channel)
        Assert.Equal(0, FPlayer.Volume)
        Assert.Equal(0, FPlayer.Stops)
    End Sub

End Class
