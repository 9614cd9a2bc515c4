Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports Xunit

Public Class ThreadRollDiceTests

    <Fact>
    Public Sub RollWaitsForEveryDieAndScoresTheirFinalFaces()
        ' Five dice roll at once on the pool, whatever the machine's core count.
        Dim workers, ports As Integer
        ThreadPool.GetMinThreads(workers, ports)
        ' This only ever raises the minimum, never lowering one that is already higher.
        ThreadPool.SetMinThreads(Math.Max(workers, 8), ports)
        Using form As New ThreadRollDice.Form1()
            form.Show()
            form.Button1.PerformClick()
            ' PerformClick is expected to return only once every die has stopped, so the shared
            ' flag must already be clear.
            Assert.False(ThreadRollDice.Dice.IsRolling)
            ' FDice is private, so reflection reads the final faces. The score in the title must
            ' equal their sum.
            Dim dice = CType(GetType(ThreadRollDice.Form1).GetField("FDice", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), ThreadRollDice.Dice())
            Assert.All(dice, Sub(d) Assert.InRange(d.Value, 1, 6))
            Assert.Equal("Scored: " & dice.Sum(Function(d) d.Value), form.Text)
        End Using
    End Sub

End Class
