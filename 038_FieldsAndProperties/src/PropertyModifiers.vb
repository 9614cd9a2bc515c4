' Shows property modifiers: a shared read-only name, a write-only password, and read-only times
' based on the moment the instance was created.
Imports System

Public Class PropertyModifiers

    Shared ReadOnly Property Name() As String
        <System.Diagnostics.DebuggerHidden()> Get
            Return "PropertyModifiers"
        End Get
    End Property

    Private FPassword As String
    WriteOnly Property Password() As String
        Set(ByVal Value As String)
            FPassword = Value
        End Set
    End Property

    ''' <summary>
    ''' Set to Now when the instance is constructed, so ElapsedTime measures from that moment.
    ''' </summary>
    Private FCreateTime As DateTime = Now
    ReadOnly Property CreateTime() As DateTime
        Get
            Return FCreateTime
        End Get
    End Property

    ReadOnly Property ElapsedTime() As TimeSpan
        Get
            Return Now - FCreateTime
        End Get
    End Property

End Class
