''' <summary>
''' Counter2 and Counter hold shared counters that persist between calls. Value returns increasing
''' numbers, while Str and Digits return strings advanced by Roll. Roll treats the first character
''' as the lowest place, carrying to the right and appending a place once every character overflows.
''' Reset restores a starting value without advancing it.
''' </summary>
Public Class Counter2
  Private Shared FValue As Long
  Public Shared Sub Reset()
    ' -1 makes the next Value read return 0; without Reset, the first read returns 1.
    FValue = -1
  End Sub
  Public Shared ReadOnly Property Value() As Long
    Get
      FValue += 1
      Return FValue
    End Get
  End Property
End Class

Public Class Counter
  Public Shared Function Value(Optional ByVal Reset As Boolean = False, _
                               Optional ByVal Seed As Long = 0) As Long
    ' Initialized once, with the first call's Seed, so a non-reset first call returns Seed+1.
    Static FValue As Long = Seed
    If Reset Then
      FValue = Seed
    Else
      FValue += 1
    End If
    Return FValue
  End Function
  Public Shared Function Str(Optional ByVal Reset As Boolean = False, _
                             Optional ByVal Length As Long = 1) As String
    'Increments the sequence: A, B, ..., Z, AA, BA, ..., ZA, AB, ...
    'Set Reset=True to restart the sequence with Length A's
    Static FValue As New String(CChar("A"), CInt(Length))
    If Reset Then
      FValue = New String(CChar("A"), CInt(Length))
    Else
      FValue = Roll(FValue, "A"c, "Z"c)
    End If
    Return FValue
  End Function
  Private Shared Function Chunk(ByVal Str As String) As String
    Return Right(Str, Str.Length() - 1)
  End Function
  Private Shared Function Roll(ByVal S As String, ByVal Low As Char, ByVal High As Char) As String
    If S.Length() = 0 Then
      S = CStr(Low)
    ElseIf S.Chars(0) < High Then
      S = CStr(Chr(Asc(S) + 1)) & Chunk(S)
    Else
      ' Carry: "ZA" becomes "A" & Roll("A") = "AB", and "Z" becomes "A" & Roll("") = "AA".
      S = CStr(Low) & Roll(Chunk(S), Low, High)
    End If
    Return S
  End Function
  Public Shared Function Digits(Optional ByVal Reset As Boolean = False, _
                         Optional ByVal Length As Long = 1) As String
    'Increments the sequence 000 - 999
    Static FValue As New String(CChar("0"), CInt(Length))
    If Reset Then
      FValue = New String(CChar("0"), CInt(Length))
    Else
      FValue = Roll(FValue, "0"c, "9"c)
    End If
    Return FValue
  End Function
End Class
