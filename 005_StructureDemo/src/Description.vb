''' <summary>
''' Holds a person's eye colour, first name and last name in a value type that raises Changed,
''' passing a copy of itself, whenever a property setter stores a value. FullName joins the two
''' names as first then last with a space, or last then first with a comma, chosen by an optional
''' flag that defaults to first-name order.
''' </summary>
Public Enum EyeColor
    Blue
    Brown
    Green
End Enum

Public Structure Description

    'Events
    Event Changed(ByVal ADescription As Description)

    'Data members
    Private FEyeColor As EyeColor
    Private FFirstName As String
    Private FLastName As String

    ''' <summary>
    ''' Eye colour is not set here, so it keeps the enum default, Blue, the member whose value is
    ''' zero.
    ''' </summary>
    Public Sub New(ByVal AFirstName As String, _
                   ByVal ALastName As String)
        FFirstName = AFirstName
        FLastName = ALastName
    End Sub

#Region "Code"

    Private Sub DoChanged()
        'Only call the event if the consumer handles
        RaiseEvent Changed(Me)
    End Sub

    Public Property EyeColor() As EyeColor
        Get
            Return FEyeColor
        End Get

        Set(ByVal Value As EyeColor)
            FEyeColor = Value
            ' Each setter raises Changed even when the new value equals the old one.
            RaiseEvent Changed(Me)
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return FFirstName
        End Get

        Set(ByVal Value As String)
            FFirstName = Value
            RaiseEvent Changed(Me)
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return FLastName
        End Get

        Set(ByVal Value As String)
            FLastName = Value
            RaiseEvent Changed(Me)
        End Set
    End Property

    Private Function FirstNameOrder() As String
        Return FirstName & " " & LastName
    End Function

    Private Function LastNameOrder() As String
        Return LastName & ", " & FirstName
    End Function

    ''' <summary>
    ''' For first name Jo and last name Smith, True gives "Jo Smith" and False gives "Smith, Jo".
    ''' </summary>
    Public Function FullName(Optional ByVal UseFirstNameOrder As Boolean = True) As String
        If UseFirstNameOrder = True Then
            Return FirstNameOrder()
        Else
            Return LastNameOrder()
        End If
    End Function


#End Region

End Structure
