' Reads the first project of the open solution through DTE and reports the results in message
' boxes or the Output window's active pane. VSProject accepts only a Visual Basic project.
' WalkSourceCode walks the active document's code model recursively. DTE must be assigned before
' any routine runs.
Imports EnvDTE
Imports VSLangProj
Imports System.Windows.Forms
Imports Microsoft.Vsa

Public Module _ApplicationObjects
    ''' <summary>
    ''' With ContextStatic, each context holds its own value, so DTE must be set in the context that
    ''' calls these routines.
    ''' </summary>
    <ContextStatic()> Public DTE As EnvDTE._DTE
End Module

Public Module VSProjectDemo
Public Sub Verbose()
    Dim Solution As EnvDTE.Solution = DTE.Solution
    Dim Project As EnvDTE.Project = Solution.Projects.Item(1)
    If Project.Kind = VSLangProj.PrjKind.prjKindVBProject Then
        Dim VBProject As VSLangProj.VSProject = Project.Object
        MsgBox(String.Format("Project {0}'s first namespace is {1}", _
          VBProject.Project.Name, VBProject.Imports.Item(1).ToString))
        MsgBox(VBProject.Project.ProjectItems.Item(1).Document.FullName)
    End If
End Sub

Public Sub Test()
    Try
        MsgBox(VSProject().Imports.Item(1).ToString())
    Catch ex As Exception
        MsgBox(ex.Message)
    End Try
End Sub

Public Sub ConfigurationDemo()
    ' Project without arguments calls the helper with its default index of 1.
    Dim CurrentConfiguration As Configuration = Project.ConfigurationManager.ActiveConfiguration
    MsgBox(CurrentConfiguration.ConfigurationName)
End Sub

Public Sub AddReference()
    VSProject.References.Add("VSLangProj")
End Sub

''' <summary>
''' Throws instead of returning Nothing for other project kinds, so Test can show the message.
''' </summary>
Private Function VSProject() As VSLangProj.VSProject
    If Project(1).Kind <> VSLangProj.PrjKind.prjKindVBProject Then
        Throw New Exception("Project is not a Visual Basic project.")
    End If
    Return Project(1).Object
End Function

Private Function Project(Optional ByVal Index As Integer = 1) As EnvDTE.Project
    Return _ApplicationObjects.DTE.Solution.Projects.Item(Index)
End Function

Public Sub WriteDocument()
    Dim CurrentDocument As Document = Project.ProjectItems.Item(1).Document
    GetActivePane().OutputString(CurrentDocument.FullName)
End Sub

Public Sub WalkSourceCode()
    Try
        WalkCodeElements(DTE.ActiveDocument.ProjectItem.FileCodeModel.CodeElements)
    Catch
        MsgBox("No open project/module in VS.NET", MsgBoxStyle.Exclamation)
    End Try
End Sub

Private Sub WalkCodeElements(ByVal Elements As CodeElements)
    Dim CodeElement As CodeElement

    For Each CodeElement In Elements
        DisplayElement(CodeElement)
        If HasChildren(CodeElement) Then
            WalkCodeElements(CodeElement.Members)
        End If
    Next
End Sub

''' <summary>
''' And binds tighter than Or, so this reads as (code type other than delegate) or namespace.
''' </summary>
Private Function HasChildren(ByVal Element As CodeElement) As Boolean
    Return Element.IsCodeType And Element.Kind <> vsCMElement.vsCMElementDelegate _
      Or Element.Kind = vsCMElement.vsCMElementNamespace
End Function

Private Sub DisplayElement(ByVal CodeElement As CodeElement)
    GetActivePane().OutputString(Formatted(CodeElement))
End Sub

Private Function Formatted(ByVal CodeElement As CodeElement) As String
    ' A class Foo in Module1.vb yields "Foo element vsCMElementClass found in Module1.vb."
    ' followed by a line break.
    Return String.Format("{0} element {1} found in {2}." + vbCrLf, _
      CodeElement.Name, CodeElement.Kind.ToString(), CodeElement.ProjectItem.Name)
End Function

Private Function GetOutputWindow() As OutputWindow
    Return DTE.Windows.Item(EnvDTE.Constants.vsWindowKindOutput).Object
End Function

Private Function GetActivePane() As OutputWindowPane
    Return GetOutputWindow().ActivePane
End Function
End Module
