''' <summary>
''' Stores a temperature whose setter asserts the range 0 to under 400 in debug builds, ignores
''' values of 400 or more, and still stores negative values.
''' </summary>
Public Class Stove

    Private FTemperature As Double

    Property Temperature() As Double
        Set(ByVal Value As Double)
            Debug.Assert(Value < 400 And Value >= 0)
            If Value >= 400 Then
            Else
                FTemperature = Value
                Debug.WriteLine(FTemperature)
            End If
        End Set
        Get
            Return FTemperature
        End Get
    End Property

End Class
