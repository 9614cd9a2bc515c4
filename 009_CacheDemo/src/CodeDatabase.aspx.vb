''' <summary>
''' Fills the language filter and runs a description search; each matching row goes out as ID and
''' name, HTML-encoded, into the response.
''' </summary>
Public Class CodeDatabase
    Inherits System.Web.UI.Page
    Protected WithEvents DropDownList1 As System.Web.UI.WebControls.DropDownList
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents Image2 As System.Web.UI.WebControls.Image
    Protected WithEvents Image3 As System.Web.UI.WebControls.Image
    Protected WithEvents Button1 As System.Web.UI.WebControls.Button
    Protected WithEvents Image1 As System.Web.UI.WebControls.Image
    Protected WithEvents TextBox1 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label3 As System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As System.Web.UI.WebControls.Label
    Private Connection As OleDb.OleDbConnection


#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()

        ' Runs on every request, postbacks included, so the list is rebuilt before the posted
        ' selection is applied; the connection is closed again before the page events run.
        CreateConnection()

        Try
            InitializeFilter()
        Finally
            CloseConnection()
        End Try
    End Sub

#End Region

    Private Function GetDataSource() As String
        GetDataSource = "Data Source=c:\inetpub\wwwroot\CodeDatabase\data\CodeDatabase.mdb;"
    End Function

    Private Function GetProvider() As String
        GetProvider = "Provider=Microsoft.Jet.OLEDB.4.0;"
    End Function

    Private Function GetConnectionString() As String
        ' The provider part ends in a semicolon, so the two pieces join into one connection
        ' string.
        GetConnectionString = GetProvider() & GetDataSource()
    End Function

    Private Function GetConnection() As OleDb.OleDbConnection
        GetConnection = New OleDb.OleDbConnection(GetConnectionString())
    End Function

    Private Sub InitializeFilter()
        Dim VCommand As New OleDb.OleDbCommand("SELECT [Language], ID FROM [Language]", Connection)
        OpenConnection()
        Dim VReader As OleDb.OleDbDataReader = VCommand.ExecuteReader()

        ' "All" goes in first, so it is the default selection; Language and Button1_Click compare
        ' against this exact text.
        DropDownList1.Items.Add("All")

        Try
            While VReader.Read()
                ' Only the language name is used as item text, and that text is what gets sent as
                ' the @Language parameter.
                DropDownList1.Items.Add(VReader.GetString(0))
            End While
        Finally
            VReader.Close()
        End Try
    End Sub

    Private Sub CreateConnection()
        Connection = GetConnection()
    End Sub

    Private Sub OpenConnection()
        Connection.Open()
    End Sub

    Private Sub CloseConnection()
        Connection.Close()
    End Sub

    Private Function GetDescriptionClause() As String
        Return "Source.Description LIKE ?"
    End Function

    Private ReadOnly Property Language() As String
        Get
            If DropDownList1.SelectedItem.Text = "All" Then
                ' The OLE DB '%' wildcard lets every language through without a placeholder, so no
                ' language parameter is added for "All".
                Return "LIKE '%'"
            Else
                Return "= ?"
            End If
        End Get
    End Property

    Private Function GetLanguageClause() As String
        Return String.Format("[Language].[Language] {0}", Language)
    End Function

    Private Function GetQuery() As String

        ' OLE DB placeholders are positional, so parameters must be added in clause order:
        ' language first, then description.
        Return String.Format("SELECT Source.ID, [Name], Source.Description, Submitted " & _
                             "FROM Source, [Language] " & _
                       "WHERE Source.Language_Id = [Language].ID AND {0} AND {1}", GetLanguageClause(), GetDescriptionClause())

    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim VCommand As New OleDb.OleDbCommand(GetQuery(), Connection)
        If DropDownList1.SelectedItem.Text <> "All" Then
            VCommand.Parameters.Add(New OleDb.OleDbParameter("@Language", DropDownList1.SelectedItem.Text))
        End If
        ' Wrapping in '%' makes this a contains match, e.g. "sort" becomes "%sort%"; an empty box
        ' gives "%%", matching any description text.
        VCommand.Parameters.Add(New OleDb.OleDbParameter("@Description", "%" & TextBox1.Text & "%"))
        ' The connection was closed at the end of Page_Init, so it is reopened here and closed in
        ' Finally even if the reader throws.
        OpenConnection()
        Try
            Dim VReader As OleDb.OleDbDataReader = VCommand.ExecuteReader()

            While VReader.Read()
                With Response
                    .Write(Server.HtmlEncode(VReader.GetValue(0).ToString()) & " " & Server.HtmlEncode(VReader.GetValue(1).ToString()) & "<br>")
                End With
            End While
        Finally
            Connection.Close()
        End Try

    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Put user code to initialize the page here
        Response.Write("Foo")
    End Sub

End Class
