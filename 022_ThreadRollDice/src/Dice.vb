' Rolls one die on a thread-pool thread by redrawing it with a fresh random face many times, while
' a shared counter tracks how many rolls are active. Roll raises the counter, runs DoRoll, which
' calls DoRollBehavior 30 to 49 times, then lowers it. When the count drops to zero it sets Done,
' so a waiting caller wakes.
Imports System.Threading
Imports System.Drawing

Public Class Dice
    Private FValue As Integer = 1
    Private FColor As Color
    Private FRect As Rectangle
    ''' <summary>
    ''' Shared by all dice and changed only through Interlocked, since several pool threads update
    ''' it at once.
    ''' </summary>
    Private Shared FRolling As Integer = 0

    Private Shared Random As New Random()

    Public Shared ReadOnly Property IsRolling() As Boolean
        Get
            Return FRolling > 0
        End Get
    End Property

    Public Sub New(ByVal Rect As Rectangle, ByVal color As Color)
        FRect = Rect
        FColor = color
    End Sub

    Public ReadOnly Property Value() As Integer
        Get
            Return FValue
        End Get
    End Property

    ''' <summary>
    ''' Auto-reset, so one WaitOne consumes each signal and the next wait blocks again until the
    ''' count returns to zero.
    ''' </summary>
    Public Shared Done As New AutoResetEvent(False)

    ''' <summary>
    ''' State must be a Graphics, which is disposed when the roll ends. The count goes up before
    ''' the Try, so the Finally decrement always pairs with it, even if drawing throws.
    ''' </summary>
    Public Sub Roll(ByVal State As Object)
        System.Threading.Interlocked.Increment(FRolling)
        Try
            DoRoll(CType(State, Graphics))
        Finally
            CType(State, Graphics).Dispose()
            If System.Threading.Interlocked.Decrement(FRolling) = 0 Then
                Done.Set()
            End If
        End Try
    End Sub

    Public Sub Draw(ByVal Graphic As Graphics)
        DiceGraphic.Draw(Graphic, FValue, FRect, FColor)
    End Sub

    Private Sub DoRollBehavior(ByVal Graphic As Graphics)
        FValue = GetRandomDie()
        Beep()
        Draw(Graphic)
        System.Threading.Thread.Sleep(50)
    End Sub

    Private Sub DoRoll(ByVal Graphic As Graphics)
        Dim NRolls As Integer = GetRandomNumber()
        While (NRolls > 0)
            DoRollBehavior(Graphic)
            NRolls -= 1
        End While
    End Sub

    Private Shared Function GetRandomNumber() As Integer
        ' The upper bound is exclusive, giving 30 to 49 redraws; at 50 ms each that is about 1.5
        ' to 2.5 seconds of sleep per roll.
        Return Random.Next(30, 50)
    End Function

    Protected Shared Function GetRandomDie() As Integer
        ' Next(1, 7) yields 1 to 6, exactly the values GetRects can index.
        Return Random.Next(1, 7)
    End Function
End Class
