''' <summary>
''' Holds a throttle setting in a private field, and setting it also writes the value to the debug
''' output.
''' </summary>
Public Class FuelSystem

    Enum ThrottleSetting
        Idle
        Cruise
        Accelerate
    End Enum

    Private FThrottle As ThrottleSetting
    Property Throttle() As ThrottleSetting
        Set(ByVal Value As ThrottleSetting)
            FThrottle = Value
            Debug.WriteLine(Value)
        End Set
        Get
            Return FThrottle
        End Get
    End Property

End Class
