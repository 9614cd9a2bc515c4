Imports System.IO

''' <summary>
''' 072 MacroProject: the macro project started as the Macros IDE starts it - SetSite with the
''' environment's site, Startup, each public macro in turn, then Shutdown - in an environment whose
''' solution holds this very project (072_MacroProject/src/MacroProject.vbproj, built into the
''' MacroProject assembly). A macro's error is printed as the IDE would report it; the text the
''' macros wrote to the output window is printed at the end.
''' </summary>
Public Class Part072

    Public Shared Sub Run()
        Dim host As New VsHost.Host(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../072_MacroProject/src/MacroProject.vbproj"), GetType(MacroProject._Startup).Assembly)
        Dim startup As New MacroProject._Startup()
        startup.SetSite(host)
        startup.Startup()
        For Each macro In New Action() {AddressOf MacroProject.VSProjectDemo.Verbose, AddressOf MacroProject.VSProjectDemo.Test,
                                     AddressOf MacroProject.VSProjectDemo.ConfigurationDemo, AddressOf MacroProject.VSProjectDemo.AddReference,
                                     AddressOf MacroProject.VSProjectDemo.WriteDocument, AddressOf MacroProject.VSProjectDemo.WalkSourceCode,
                                     AddressOf MacroProject.Wizards.RunWizard}
            Console.WriteLine("Macro " & macro.Method.Name)
            Try
                macro()
            Catch ex As Exception
                Console.WriteLine("  error: " & ex.Message)
            End Try
        Next
        startup.Shutdown()
        Console.WriteLine("References: " & String.Join(", ", host.References))
        Console.WriteLine("Output window:" & vbCrLf & host.Output.ToString())
    End Sub

End Class
