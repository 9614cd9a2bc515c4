Imports System.Net
Imports Xunit

''' <summary>
''' The search control reads SQL Server's Northwind, which can't be had here (Web.config points the
''' connection at this machine): Main.aspx serves up to the control's opening of that connection.
''' </summary>
Public Class SearchControlTests
    Implements IClassFixture(Of SearchControlTests.Server)

    Public Class Server
        Inherits WebServer
        Public Sub New()
            MyBase.New("051_SearchControl", 8051)
        End Sub
    End Class

    Private ReadOnly Web As Server

    Public Sub New(ByVal web As Server)
        Me.Web = web
    End Sub

    <Fact>
    Public Sub MainAddsTheSearchControlWhichOpensItsConnection()
        Dim answer = Web.Send("Main.aspx")
        Assert.Equal(HttpStatusCode.InternalServerError, answer.Status)
        Assert.Contains("System.Data.SqlClient.SqlException", answer.Body)
        Assert.Contains("SearchControl.SearchControl.Initialize", answer.Body)
    End Sub

    <Fact>
    Public Sub MainAddsTheSearchControlOnPostBackToo()
        Dim answer = Web.Send("Main.aspx", "__VIEWSTATE=")
        Assert.Equal(HttpStatusCode.OK, answer.Status)
        Assert.Contains("DropDownList1", answer.Body)
    End Sub

End Class
