' Calls a remote dice SOAP web service over HTTP. It offers four operations, each as a blocking
' call and as a Begin/End asynchronous pair. Every method passes the operation name and an
' argument array to the SoapHttpClientProtocol base, which sends the request to the address set in
' the constructor. It then casts element 0 of the returned result array to the declared type. Each
' End call needs the IAsyncResult that its matching Begin call returned on the same instance.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="DiceSoap", [Namespace]:="http://www.priverio.com/"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Dice
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    Public Sub New()
        MyBase.New
        ' The address is fixed when the object is built; assign Url afterwards to reach the
        ' service hosted elsewhere.
        Me.Url = "http://localhost/Dice/Service1.asmx"
    End Sub

    ''' <summary>
    ''' The action and namespaces here must match the service's, or the request is rejected; Wrapped
    ''' style nests HowMany inside an element named after the operation.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.priverio.com/Roll", RequestNamespace:="http://www.priverio.com/", ResponseNamespace:="http://www.priverio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Roll(ByVal HowMany As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute("int", IsNullable:=false)> Integer()
        ' The base looks up this method's SOAP attribute by the name string, so "Roll" must match
        ' the method name exactly.
        Dim results() As Object = Me.Invoke("Roll", New Object() {HowMany})
        ' The reply carries its single return value at index 0, a sequence of "int" items; the
        ' cast fails if the service returns another shape.
        Return CType(results(0),Integer())
    End Function

    Public Function BeginRoll(ByVal HowMany As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Returns at once; callback fires when the reply arrives, and asyncState is handed back
        ' unchanged through the IAsyncResult.
        Return Me.BeginInvoke("Roll", New Object() {HowMany}, callback, asyncState)
    End Function

    Public Function EndRoll(ByVal asyncResult As System.IAsyncResult) As Integer()
        ' Blocks until the reply is in, and rethrows any SOAP fault or transport error raised
        ' during the call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Integer())
    End Function

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.priverio.com/GetCount", RequestNamespace:="http://www.priverio.com/", ResponseNamespace:="http://www.priverio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetCount() As Integer
        ' New Object(-1) {} is an empty argument array, because GetCount sends no parameters.
        Dim results() As Object = Me.Invoke("GetCount", New Object(-1) {})
        Return CType(results(0),Integer)
    End Function

    Public Function BeginGetCount(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCount", New Object(-1) {}, callback, asyncState)
    End Function

    Public Function EndGetCount(ByVal asyncResult As System.IAsyncResult) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Integer)
    End Function

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.priverio.com/GetSum", RequestNamespace:="http://www.priverio.com/", ResponseNamespace:="http://www.priverio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetSum() As Integer
        Dim results() As Object = Me.Invoke("GetSum", New Object(-1) {})
        Return CType(results(0),Integer)
    End Function

    Public Function BeginGetSum(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetSum", New Object(-1) {}, callback, asyncState)
    End Function

    Public Function EndGetSum(ByVal asyncResult As System.IAsyncResult) As Integer
        ' Same pattern as EndGetCount: result 0 is the single integer returned.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Integer)
    End Function

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.priverio.com/AverageRoll", RequestNamespace:="http://www.priverio.com/", ResponseNamespace:="http://www.priverio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AverageRoll() As Integer
        Dim results() As Object = Me.Invoke("AverageRoll", New Object(-1) {})
        ' The reply is read as Integer, so the average arrives with no fractional part.
        Return CType(results(0),Integer)
    End Function

    Public Function BeginAverageRoll(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("AverageRoll", New Object(-1) {}, callback, asyncState)
    End Function

    Public Function EndAverageRoll(ByVal asyncResult As System.IAsyncResult) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Integer)
    End Function
End Class
