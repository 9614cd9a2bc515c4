''' <summary>
''' Hands out sequential values kept in Static locals that persist across calls. Value returns
''' successive Longs. Str and Digits return strings advanced by Roll, which works like an odometer
''' whose leftmost character changes fastest. Each method keeps its own state, which Reset restores
''' to the starting value.
''' </summary>
Public Class Counter
    Public Shared Function Value(Optional ByVal Reset As Boolean = False, _
      Optional ByVal Seed As Long = 0) As Long
        ' The Seed initializer runs only on the first call, so a later Seed takes effect only
        ' together with Reset.
        Static Counter As Long = Seed
        If (Reset) Then
            Counter = Seed
        Else
            Counter += 1
        End If
        Return Counter
    End Function

    Public Shared Function Str(Optional ByVal Reset As Boolean = False, _
       Optional ByVal Length As Long = 1) As String
        Static Value As String = New String("A", Length)
        If (Reset) Then
            Value = New String("A", Length)
        Else
            Value = Roll(Value, "A", "Z")
        End If
        Return Value
    End Function

    Private Shared Function Chunk(ByVal Str As String) _
       As String
        ' Drops the first character; Roll calls this only on a non-empty string.
        Return Microsoft.VisualBasic.Right(Str, Str.Length - 1)
    End Function

    Private Shared Function Roll(ByVal S As String, _
      ByVal Low As Char, ByVal High As Char) As String
        If (S.Length = 0) Then
            S = Low
        ElseIf (S.Chars(0) < High) Then
            S = Chr(Asc(S) + 1) + Chunk(S)
        Else
            ' A first character already at High wraps to Low and carries into the rest, so "Z"
            ' becomes "AA" and "ZA" becomes "AB".
            S = Low + Roll(Chunk(S), Low, High)
        End If
        Return S
    End Function
    ' roll character

    Public Shared Function Digits(Optional ByVal Reset As Boolean = False, _
        Optional ByVal Length As Long = 1) As String
        Static Value As String = New String("0", Length)
        If (Reset) Then
            Value = New String("0", Length)
        Else
            Value = Roll(Value, "0", "9")
        End If
        Return Value
    End Function
End Class
