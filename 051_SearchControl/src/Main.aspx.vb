Public Class Main
    Inherits System.Web.UI.Page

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

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The control is created on every request, so that on postback it gets its view state
        ' back and raises its events.
        Dim WebControl As SearchControl = LoadControl("WebControl.ascx")
        Dim i As Integer

        ' Only direct children of the page are checked; the search control is added to each
        ' HtmlForm found there.
        For i = 0 To Me.Controls.Count - 1
            If Me.Controls(i).GetType Is GetType(System.Web.UI.HtmlControls.HtmlForm) Then
                Me.Controls(i).Controls.Add(WebControl)
            End If
        Next
    End Sub

End Class
