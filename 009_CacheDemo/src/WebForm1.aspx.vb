' Displays the SOURCE table from a Jet database in a paged, sortable DataGrid, and caches each
' sorted result in the ASP.NET Cache keyed by its sort column. The first load runs the unsorted
' query and binds it. A sort stores the column in view state, then binds the cached table for that
' column if one exists, or runs and caches the query if not. Paging reads the column back from
' view state and always runs the query again. Render writes a caption naming the current order
' after the page markup.
Partial Public Class WebForm1
    Inherits System.Web.UI.Page
    Protected WithEvents PlaceHolder1 As System.Web.UI.WebControls.PlaceHolder
    Protected WithEvents DataGrid1 As System.Web.UI.WebControls.DataGrid
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    ''' <summary>
    ''' A plain field, so it starts empty on every request; a sort sets it and paging restores it
    ''' from view state.
    ''' </summary>
    Private FSortColumn As String = ""

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Function ConnectionString() As String
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=c:\inetpub\wwwroot\CodeDatabase\data\CodeDatabase.mdb"
    End Function

    Private Function Query() As String
        Return "SELECT * FROM SOURCE"
    End Function

    ''' <summary>
    ''' An empty column adds nothing; "Name" gives " ORDER BY Name". The sort expression is appended
    ''' to the SQL as it stands.
    ''' </summary>
    Private Function OrderBy(ByVal SortColumn As String) As String
        If SortColumn = "" Then
            OrderBy = ""
        Else
            OrderBy = " ORDER BY " & SortColumn
        End If
    End Function

    Private Function Query(ByVal SortColumn As String) As String
        Query = Query() & OrderBy(SortColumn)
    End Function

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On postback nothing is bound here; only the sort and page events rebind the grid.
        If IsPostBack Then
        Else
            BindData(Query())
        End If

    End Sub

    Private Sub DataGrid1_PageIndexChanged(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridPageChangedEventArgs) Handles DataGrid1.PageIndexChanged
        DataGrid1.CurrentPageIndex = e.NewPageIndex
        ' FSortColumn starts empty on each request, so the sort must come back from view state;
        ' Convert.ToString turns a missing entry (Nothing) into "", giving the unsorted query.
        FSortColumn = Convert.ToString(ViewState("SortColumn"))
        BindData(Query(FSortColumn))
    End Sub

    ''' <summary>
    ''' The setter updates FSortColumn and view state before calling Changed, because Changed picks
    ''' its cache key from FSortColumn.
    ''' </summary>
    Private Property SortColumn() As String
        Get
            SortColumn = FSortColumn
        End Get
        Set(ByVal Value As String)
            FSortColumn = Value
            ViewState("SortColumn") = Value
            Changed()
        End Set
    End Property

    Private Function GetDataTable(ByVal SQL As String, ByVal TableName As String) As DataTable
        Dim VDataAdapter As New OleDb.OleDbDataAdapter(SQL, ConnectionString())
        Dim VDataSet As New DataSet
        VDataAdapter.Fill(VDataSet, TableName)
        Return VDataSet.Tables(TableName)
    End Function

    Private Sub BindData(ByVal SQL As String)
        Dim VTable As DataTable = GetDataTable(SQL, "Source")
        BindData(VTable)
        ' The table is cached under the current FSortColumn; on the first load that is "", which
        ' CachedTable's setter skips, so the unsorted table is never cached.
        AddToCache(FSortColumn, VTable)
    End Sub

    Private Sub BindData(ByVal Table As DataTable)
        DataGrid1.DataSource = Table
        DataGrid1.DataBind()
    End Sub

    Private Property CachedTable(ByVal Column As String) As DataTable
        Get
            ' DirectCast of a missing entry yields Nothing, which Changed treats as a cache miss.
            CachedTable = DirectCast(Cache(Column), DataTable)
        End Get
        Set(ByVal Value As DataTable)
            If Column = "" Or Value Is Nothing Then
            Else
                Cache.Insert(Column, Value)
            End If
        End Set
    End Property

    Private Sub AddToCache(ByVal Column As String, ByVal Table As DataTable)
        CachedTable(Column) = Table
    End Sub

    ''' <summary>
    ''' On a hit, the cached table is bound with no database call. On a miss, BindData(SQL) queries,
    ''' binds and stores the result, so the next sort on the same column is served from the cache.
    ''' </summary>
    Private Sub Changed()
        If Me.CachedTable(FSortColumn) Is Nothing Then
            BindData(Query(FSortColumn))
            Label1.Text = "Ran Query"
        Else
            BindData(Me.CachedTable(FSortColumn))
            Label1.Text = "From Cache"
        End If

    End Sub

    Private Sub DataGrid1_SortCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridSortCommandEventArgs) Handles DataGrid1.SortCommand
        SortColumn = e.SortExpression
    End Sub

    Private ReadOnly Property FormattedColumn() As String
        Get
            If FSortColumn = "" Then
                Return "Unordered List"
            Else
                Return "Ordered List by " & FSortColumn
            End If
        End Get
    End Property


    ''' <summary>
    ''' The caption is written after the base render, so it appears below all of the form's markup.
    ''' </summary>
    Protected Overrides Sub Render(ByVal writer As System.Web.UI.HtmlTextWriter)
        MyBase.Render(writer)
        writer.WriteBeginTag("center")
        writer.Write(System.Web.UI.HtmlTextWriter.TagRightChar)
        writer.WriteBeginTag("i")
        writer.Write(System.Web.UI.HtmlTextWriter.TagRightChar)
        writer.Write(FormattedColumn)
        writer.WriteEndTag("i")
        writer.WriteEndTag("center")
    End Sub

    Private Sub DataGrid1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.SelectedIndexChanged
        Label1.Text = DataGrid1.SelectedIndex.ToString()
    End Sub

End Class
