Imports System.Web.Services

<WebService(Namespace:="http://www.priverio.com/", _
 Name:="Dice", _
 Description:="Represents a user-defined number of Dice, with random roll " & _
                "values.")> _
Public Class Service1
    Inherits System.Web.Services.WebService

#Region " Web Services Designer Generated Code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Web Services Designer.
        InitializeComponent()

    End Sub

    'Required by the Web Services Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Services Designer
    'It can be modified using the Web Services Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        'CODEGEN: This procedure is required by the Web Services Designer
        'Do not modify it using the code editor.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

    <WebMethod(EnableSession:=True, _
     Description:="Returns an array of random values representing six-sided " & _
                    "dice.")> _
    Public Function Roll(ByVal HowMany As Integer) As Integer()
        ' Return an array of random values, unmodified.

        Dim RandomNum(Math.Max(HowMany, 0) - 1) As Integer
        Dim i As Integer
        Dim Generator As New Random

        For i = 0 To RandomNum.Length - 1
            RandomNum(i) = Generator.Next(1, 7)
        Next

        UpdateAverage(RandomNum)

        Return RandomNum

    End Function

    <WebMethod(EnableSession:=True)> _
    Public Function GetCount() As Integer
        Return Count
    End Function

    <WebMethod(EnableSession:=True)> _
    Public Function GetSum() As Integer
        Return Sum
    End Function

    Private Property Count() As Integer
        Get
            Return CInt(Session("Count"))
        End Get
        Set(ByVal Value As Integer)
            Session("Count") = Value
        End Set
    End Property

    Private Property Sum() As Integer
        Get
            Return CInt(Session("Sum"))
        End Get
        Set(ByVal Value As Integer)
            Session("Sum") = Value
        End Set
    End Property

    <WebMethod(EnableSession:=True)> _
    Private Sub UpdateAverage(ByVal Values() As Integer)
        Dim i As Integer

        Count += 1
        For i = 0 To Values.Length - 1
            Sum += Values(i)
        Next
    End Sub

    <WebMethod(EnableSession:=True)> _
    Public Function AverageRoll() As Integer
        Try
            If Count = 0 Then Return 0
            Return Sum \ Count
        Catch ex As Exception
            Throw
        End Try
    End Function

End Class
