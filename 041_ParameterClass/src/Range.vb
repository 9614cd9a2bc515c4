Public Class Range

Private FLow As Integer		'private variable
Private FHigh As Integer		'private variable

    Public Property Low() As Integer
Get
Low = FLow		'read from the private variable
End Get
Set(ByVal Value As Integer)
FLow = Value	'write to the private variable
End Set
End Property

Public Property High() As Integer
Get
High = FHigh
End Get
Set(ByVal Value As Integer)
FHigh = Value
End Set
End Property

''' <summary>
''' Bounds are not ordered here; if ALow exceeds AHigh, no target is within range.
''' </summary>
Public Sub New(ByVal ALow As Integer, ByVal AHigh As Integer)
FLow = ALow
FHigh = AHigh
End Sub

Public Function WithinRange(ByVal Target As Integer) As Boolean
' Uses the current Low and High, so later changes apply.
Return (Low <= Target) And (Target <= High)
End Function
End Class
