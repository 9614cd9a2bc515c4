Imports System.IO
Imports System.Linq
Imports MacroProject
Imports Xunit

''' <summary>072 MacroProject: the macros started as the Macros IDE starts them, in the environment stand-in (stubs/VsHost).</summary>
Public Class MacroProjectTests

    ''' <summary>The full path of a file of this collection.</summary>
    Private Shared Function Top(ByVal file As String) As String
        Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../..", file))
    End Function

    ''' <summary>
    ''' Runs a macro between SetSite/Startup and Shutdown, in an environment whose solution holds
    ''' that project; returns the environment and the texts of the boxes the macro showed.
    ''' </summary>
    Private Shared Function RunMacro(ByVal macro As Action, Optional ByVal project As String = "072_MacroProject/src/MacroProject.vbproj") As (Host As VsHost.Host, Shown As List(Of String))
        Dim host As New VsHost.Host(Top(project), GetType(_Startup).Assembly)
        Dim startup As New _Startup()
        startup.SetSite(host)
        startup.Startup()
        Try
            Return (host, Dialogs.Answer(macro))
        Finally
            startup.Shutdown()
        End Try
    End Function

    <Fact>
    Public Sub StartupTakesDteFromTheSiteAndShutdownDropsIt()
        Dim host As New VsHost.Host(Top("072_MacroProject/src/MacroProject.vbproj"), GetType(_Startup).Assembly)
        Dim startup As New _Startup()
        startup.SetSite(host)
        startup.Startup()
        Assert.Same(host.Dte, _ApplicationObjects.DTE)
        startup.Shutdown()
        Assert.Null(_ApplicationObjects.DTE)
    End Sub

    <Fact>
    Public Sub VerboseShowsTheFirstImportAndTheFirstItemsFile()
        Assert.Equal({"Project MacroProject's first namespace is Microsoft.VisualBasic", Top("072_MacroProject/src/EnvironmentEvents.vb")},
                     RunMacro(AddressOf VSProjectDemo.Verbose).Shown)
    End Sub

    <Theory>
    <InlineData("072_MacroProject/src/MacroProject.vbproj", "Microsoft.VisualBasic")>
    <InlineData("069_MyAddin/src/MyAddin.csproj", "Project is not a Visual Basic project.")>
    Public Sub TestShowsTheFirstImportOrWhyNot(ByVal project As String, ByVal shown As String)
        Assert.Equal({shown}, RunMacro(AddressOf VSProjectDemo.Test, project).Shown)
    End Sub

    <Fact>
    Public Sub ConfigurationDemoShowsTheActiveConfiguration()
        Assert.Equal({"Debug"}, RunMacro(AddressOf VSProjectDemo.ConfigurationDemo).Shown)
    End Sub

    <Fact>
    Public Sub AddReferenceAddsVSLangProj()
        Dim host = RunMacro(AddressOf VSProjectDemo.AddReference, "013_ClassFeatures/src/ClassFeatures.vbproj").Host
        Assert.Equal("VSLangProj", host.References.Last())
    End Sub

    <Fact>
    Public Sub WriteDocumentWritesTheFirstItemsFileToTheOutputPane()
        Assert.Equal(Top("072_MacroProject/src/EnvironmentEvents.vb"), RunMacro(AddressOf VSProjectDemo.WriteDocument).Host.Output.ToString())
    End Sub

    ''' <summary>The module is entered, its variables are listed: one line each.</summary>
    <Fact>
    Public Sub WalkSourceCodeListsTheActiveDocumentsElements()
        Dim lines = RunMacro(AddressOf VSProjectDemo.WalkSourceCode).Host.Output.ToString().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(13, lines.Length)
        Assert.Equal("EnvironmentEvents element vsCMElementModule found in EnvironmentEvents.vb.", lines(0))
        Assert.Equal("DTEEvents element vsCMElementVariable found in EnvironmentEvents.vb.", lines(1))
    End Sub

    ''' <summary>The wizard itself is Visual Studio's own file and can't run here.</summary>
    <Fact>
    Public Sub RunWizardSaysItIsLaunching()
        Dim shown = RunMacro(Sub()
                                 Try
                                     Wizards.RunWizard()
                                 Catch ex As IOException
                                 End Try
                             End Sub).Shown
        Assert.Equal({"Launching"}, shown)
    End Sub

End Class
