' Loads customers into a drop-down list on the first request and, when the selection changes,
' shows that customer's order history in a grid. Initialize fills a DataSet through the adapter
' configured in InitializeComponent. The selection handler passes the chosen CustomerID to
' ShowOrders, which runs the CustOrderHist stored procedure. Both methods share SqlConnection1,
' opening it for the call and closing it in Finally.
Imports System.Web.UI.WebControls

Public Class SearchControl
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim configurationAppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.Adapter = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = CType(configurationAppSettings.GetValue("SqlConnection1.ConnectionString", GetType(System.String)), String)
        '
        'Adapter
        '
        Me.Adapter.DeleteCommand = Me.SqlDeleteCommand1
        Me.Adapter.InsertCommand = Me.SqlInsertCommand1
        Me.Adapter.SelectCommand = Me.SqlSelectCommand1
        Me.Adapter.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Customers", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CustomerID", "CustomerID"), New System.Data.Common.DataColumnMapping("CompanyName", "CompanyName")})})
        Me.Adapter.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "DELETE FROM Customers WHERE (CustomerID = @Original_CustomerID) AND (CompanyName " & _
        "= @Original_CompanyName)"
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerID", System.Data.SqlDbType.NVarChar, 5, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CompanyName", System.Data.SqlDbType.NVarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CompanyName", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "INSERT INTO Customers(CustomerID, CompanyName) VALUES (@CustomerID, @CompanyName)" & _
        "; SELECT CustomerID, CompanyName FROM Customers WHERE (CustomerID = @CustomerID)"
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerID", System.Data.SqlDbType.NVarChar, 5, "CustomerID"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CompanyName", System.Data.SqlDbType.NVarChar, 40, "CompanyName"))
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT CustomerID, CompanyName FROM Customers"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "UPDATE Customers SET CustomerID = @CustomerID, CompanyName = @CompanyName WHERE (" & _
        "CustomerID = @Original_CustomerID) AND (CompanyName = @Original_CompanyName); SE" & _
        "LECT CustomerID, CompanyName FROM Customers WHERE (CustomerID = @CustomerID)"
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerID", System.Data.SqlDbType.NVarChar, 5, "CustomerID"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CompanyName", System.Data.SqlDbType.NVarChar, 40, "CompanyName"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerID", System.Data.SqlDbType.NVarChar, 5, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CompanyName", System.Data.SqlDbType.NVarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CompanyName", System.Data.DataRowVersion.Original, Nothing))

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is filled only on the first request; on postback its items come back from view
        ' state, so the user's selection is kept.
        If IsPostBack Then
        Else
            Initialize()
        End If

    End Sub

    Private Sub Initialize()
        SqlConnection1.Open()
        Try
            ' Retrieve the data from the database.
            Dim DS As New DataSet()
            Adapter.Fill(DS)

            ' Bind the DropDownList to the Customers list.
            DropDownList1.DataSource = DS
            ' Each item shows CompanyName and carries CustomerID as its value, which the change
            ' handler passes on.
            DropDownList1.DataTextField = "CompanyName"
            DropDownList1.DataValueField = "CustomerID"
            DropDownList1.DataBind()
        Finally
            SqlConnection1.Close()
        End Try
    End Sub

    Private Function GetQuery(ByVal Key As String)
        Return String.Format("SELECT * FROM Orders O, [Order Details] D WHERE O.OrderID = D.OrderID AND CustomerID = '{0}'", Key)
    End Function

    Private Sub ShowOrders(ByVal Key As String)

        Dim Command As New SqlClient.SqlCommand("CustOrderHist", SqlConnection1)
        Command.CommandType = CommandType.StoredProcedure
        Command.Parameters.Add(New SqlClient.SqlParameter("@CustomerID", Key))

        SqlConnection1.Open()
        Try
            ' Take the results into a DataReader source for the DataGrid control.
            Dim DataReader As SqlClient.SqlDataReader = Command.ExecuteReader(CommandBehavior.Default)

            ' Bind the DataGrid to the customer's order history.
            DataGrid1.DataSource = DataReader
            ' DataBind reads the whole reader here, before Finally closes the connection.
            DataGrid1.DataBind()
        Finally
            SqlConnection1.Close()
            Command.Dispose()
        End Try
    End Sub

    Private Sub DropDownList1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DropDownList1.SelectedIndexChanged
        ShowOrders(CType(sender, DropDownList).SelectedItem.Value)
    End Sub
End Class
