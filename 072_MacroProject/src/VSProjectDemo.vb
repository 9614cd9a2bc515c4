' Demonstration macros that reach the first project of the open solution through DTE and report on
' it in message boxes or the Output window. Several subs go through Project(1). Those that need
' VB-specific data go through VSProject(), which throws for other project kinds. WalkSourceCode
' recursively prints the active document's code elements.
Imports EnvDTE
Imports VSLangProj

Public Module VSProjectDemo

    Public Sub Verbose()

        Dim P As Project = DTE.Solution.Projects.Item(1)
        ' A non-VB first project makes this sub do nothing, unlike VSProject(), which throws.
        If P.Kind = PrjKind.prjKindVBProject Then
            Dim VBP As VSProject = CType(P.Object, VSProject)
            MsgBox(String.Format("Project {0}'s first namespace is {1}", _
                VBP.Project.Name, VBP.Imports.Item(1).ToString))
            MsgBox(VBP.Project.ProjectItems.Item(1).Document.FullName)
        End If
    End Sub

    Sub Test()
        Try
            ' For a non-VB first project, the exception thrown by VSProject() surfaces here as its
            ' message.
            MsgBox(VSProject().Imports.Item(1).ToString)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Sub ConfigurationDemo()
        Dim config As Configuration = Project(1).ConfigurationManager.ActiveConfiguration
        MsgBox(config.ConfigurationName)

    End Sub

    Sub AddReference()
        VSProject().References.Add("VSLangProj")
    End Sub

    Private Function VSProject() As VSProject
        If Project(1).Kind = PrjKind.prjKindVBProject Then
            Return CType(Project(1).Object, VSProject)
        Else
            Throw New Exception("Project is not a Visual Basic project.")
        End If
    End Function

    ''' <summary>
    ''' DTE collections count from 1, so Index 1 is the first project in the solution.
    ''' </summary>
    Private Function Project(Optional ByVal Index As Integer = 1) As Project

        Return DTE.Solution.Projects.Item(Index)

    End Function


    Sub WriteDocument()
        Dim Doc As Document = Project(1).ProjectItems.Item(1).Document
        GetActivePane.OutputString(Doc.FullName)

    End Sub

    Sub WalkSourceCode()
        WalkCodeElements(DTE.ActiveDocument.ProjectItem.FileCodeModel.CodeElements)
    End Sub

    Private Sub WalkCodeElements(ByVal Elements As CodeElements)
        Dim E As CodeElement
        For Each E In Elements
            DisplayElement(E)
            If HasChildren(E) Then WalkCodeElements(E.Members)
        Next
    End Sub
    Private Function HasChildren(ByVal Element As CodeElement) As Boolean
        ' Not applies to the comparison, so code types other than delegates recurse. Namespaces
        ' also recurse, while members such as methods are leaves.
        Return (Element.IsCodeType And Not Element.Kind = vsCMElement.vsCMElementDelegate) Or Element.Kind = vsCMElement.vsCMElementNamespace
    End Function

    Private Sub DisplayElement(ByVal CodeElement As CodeElement)
        GetActivePane.OutputString(Formatted(CodeElement))
    End Sub

    Private Function Formatted(ByVal CodeElement As CodeElement) As String

        ' For a class Form1 in Form1.vb, this yields "Form1 element vsCMElementClass found in
        ' Form1.vb." followed by a line break.
        Return String.Format("{0} element {1} found in {2}." & vbCrLf, _
                CodeElement.Name, CodeElement.Kind.ToString, _
                CodeElement.ProjectItem.Name)

    End Function

    Private Function GetOutputWindow() As OutputWindow
        Return CType(DTE.Windows.Item(Constants.vsWindowKindOutput).Object, OutputWindow)
    End Function

    Private Function GetActivePane() As OutputWindowPane
        Return GetOutputWindow.ActivePane
    End Function

End Module
