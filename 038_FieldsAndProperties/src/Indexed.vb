''' <summary>
''' Keeps three strings in an array that can be read and written by position through Strings, and
''' looked up by name through the default Names property. Reading a name gives its array position,
''' or -1 if it is absent. Assigning a position to a name checks both positions and then swaps the
''' two entries.
''' </summary>
Public Class Indexed

    Dim FStrings() As String = {"One", "Two", "Three"}
    Property Strings(ByVal Index As Integer) As String
        Set(ByVal Value As String)
            FStrings(Index) = Value
        End Set
        Get
            Return FStrings(Index)
        End Get
    End Property

    Private Sub Swap(ByVal OldIndex As Integer, ByVal NewIndex As Integer)
        Dim S As String = FStrings(NewIndex)
        FStrings(NewIndex) = FStrings(OldIndex)
        FStrings(OldIndex) = S
    End Sub

    Private Function ValidIndex(ByVal Index As Integer) As Boolean
        Return Index >= FStrings.GetLowerBound(0) And Index <= FStrings.GetUpperBound(0)
    End Function

    Private Sub Validate(ByVal Name As String)
        Validate(Names(Name))
    End Sub
    Private Sub Validate(ByVal Index As Integer)
        If ValidIndex(Index) = False Then IndexedException.ThrowException(Index)
    End Sub

    Default Property Names(ByVal Name As String) As Integer
        Get
            Return Array.IndexOf(FStrings, Name)
        End Get
        Set(ByVal NewIndex As Integer)
            Validate(Name)
            Validate(NewIndex)
            ' Names(Name) is read again after validation, so setting "One" to 2 calls Swap(0, 2)
            ' and gives Three, Two, One.
            Swap(Names(Name), NewIndex)
        End Set
    End Property

End Class
