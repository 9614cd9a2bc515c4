Imports Xunit

''' <summary>Part 007's dice service, served by xsp4, through part 045's proxy.</summary>
Public Class DiceTests
    Implements IClassFixture(Of DiceTests.Server)

    ''' <summary>
    ''' The fixture serves 007_Dice on port 8007 once for all tests of the class.
    ''' </summary>
    Public Class Server
        Inherits WebServer
        Public Sub New()
            MyBase.New("007_Dice", 8007)
        End Sub
    End Class

    Private ReadOnly Web As Server

    Public Sub New(ByVal web As Server)
        Me.Web = web
    End Sub

    ''' <summary>A proxy with a session of its own.</summary>
    Private Function NewSession() As UseWebDice.localhost.Dice
        Dim Dice As New UseWebDice.localhost.Dice
        ' A fresh CookieContainer per proxy gives each test its own session, so one test's rolls
        ' never add to the other's count or sum.
        Dice.Url = Web.Url & "Service1.asmx"
        Dice.CookieContainer = New System.Net.CookieContainer
        Return Dice
    End Function

    <Fact>
    Public Sub RollsDiceAndKeepsCountSumAndAverageInTheSession()
        Dim Dice = NewSession()
        Dim First = Dice.Roll(3)
        Dim Second = Dice.Roll(2)
        Assert.Equal(3, First.Length)
        Assert.Equal(2, Second.Length)
        Assert.All(First.Concat(Second), Sub(value) Assert.InRange(value, 1, 6))
        Dim Sum = First.Sum() + Second.Sum()
        Assert.Equal(2, Dice.GetCount())
        Assert.Equal(Sum, Dice.GetSum())
        ' The average uses integer division, e.g. five dice summing 17 over two rolls give 8.
        Assert.Equal(Sum \ 2, Dice.AverageRoll())
    End Sub

    <Fact>
    Public Sub AverageBeforeAnyRollIsZeroAndRollingNoDiceCountsAsARoll()
        Dim Dice = NewSession()
        ' Before any roll the count is zero and the average comes back as 0; Roll(0) then returns
        ' no dice yet counts as one roll with a sum of 0.
        Assert.Equal(0, Dice.AverageRoll())
        Assert.Empty(Dice.Roll(0))
        Assert.Equal(1, Dice.GetCount())
        Assert.Equal(0, Dice.GetSum())
        Assert.Equal(0, Dice.AverageRoll())
    End Sub

End Class
