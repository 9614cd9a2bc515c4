' Stand-in for the automation objects of the development environment: one object of an automation
' interface whose called members are answered by name (a property by its name, a method by its name
' with its arguments) from a table of functions; a member the table lacks throws NotImplementedException.
Imports System.Collections.Generic
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies

Public Class Automation
    Inherits RealProxy
    Implements IRemotingTypeInfo

    Private ReadOnly m_Type As Type
    Private ReadOnly m_Members As Dictionary(Of String, Func(Of Object(), Object))

    Private Sub New(ByVal type As Type, ByVal members As Dictionary(Of String, Func(Of Object(), Object)))
        MyBase.New(type)
        m_Type = type
        m_Members = members
    End Sub

    ''' <summary>An object of interface T that answers each member named in the table with its function.</summary>
    Public Shared Function Make(Of T)(ByVal members As Dictionary(Of String, Func(Of Object(), Object))) As T
        Return CType(New Automation(GetType(T), members).GetTransparentProxy(), T)
    End Function

    Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
        Dim c = CType(msg, IMethodCallMessage)
        Dim name = If(c.MethodName.StartsWith("get_"), c.MethodName.Substring(4), c.MethodName)
        Dim member As Func(Of Object(), Object) = Nothing
        Try
            If Not m_Members.TryGetValue(name, member) Then Throw New NotImplementedException(c.MethodBase.DeclaringType.Name & "." & name)
            Dim args = c.Args
            Dim result = member(args)
            If CType(c.MethodBase, Reflection.MethodInfo).ReturnType Is GetType(Void) Then result = Nothing
            Return New ReturnMessage(result, args, args.Length, c.LogicalCallContext, c)
        Catch ex As Exception
            Return New ReturnMessage(ex, c)
        End Try
    End Function

    ''' <summary>The object also stands for the interfaces that its interface inherits, and for those of the same identity (GUID), as its COM object would.</summary>
    Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
        Return fromType.IsAssignableFrom(m_Type) OrElse (fromType.IsImport AndAlso fromType.GUID = m_Type.GUID)
    End Function

    Public Property TypeName As String Implements IRemotingTypeInfo.TypeName
        Get
            Return m_Type.FullName
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
