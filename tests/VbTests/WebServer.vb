Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Serves a web part's src folder as ./run serve does (xsp4 --nonstop --address 127.0.0.1 --port P,
''' here the stand-in stubs/Xsp4 under mono) from the first test of a class to its end.
''' </summary>
Public Class WebServer
    Implements IDisposable

    Private ReadOnly Server As Process
    Public ReadOnly Url As String

    Public Sub New(ByVal part As String, ByVal port As Integer)
        Dim top = Path.GetDirectoryName(New Uri(GetType(WebServer).Assembly.CodeBase).LocalPath)
        Do Until File.Exists(Path.Combine(top, "Samples.sln"))
            top = Path.GetDirectoryName(top)
        Loop
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(top, "stubs", "Xsp4", "bin", "Debug", "net48", "xsp4.exe") & """ --nonstop --address 127.0.0.1 --port " & port)
        psi.WorkingDirectory = Path.Combine(top, part, "src")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Server = Process.Start(psi)
        Url = "http://127.0.0.1:" & port & "/"
        ' Wait until the port answers.
        Dim deadline = DateTime.Now.AddSeconds(30)
        Do
            Try
                Using client As New TcpClient("127.0.0.1", port)
                End Using
                Exit Do
            Catch ex As SocketException
                If DateTime.Now > deadline OrElse Server.HasExited Then
                    Dispose()
                    Throw
                End If
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Sub

    ''' <summary>GETs the page, or POSTs the form's fields (url-encoded) to it; error pages are returned too.</summary>
    Public Function Send(ByVal page As String, Optional ByVal form As String = Nothing) As (Status As HttpStatusCode, Body As String)
        Dim request = DirectCast(WebRequest.Create(Url & page), HttpWebRequest)
        request.Timeout = 60000
        If form IsNot Nothing Then
            Dim data = Text.Encoding.ASCII.GetBytes(form)
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            Using stream = request.GetRequestStream()
                stream.Write(data, 0, data.Length)
            End Using
        End If
        Dim response As HttpWebResponse
        Try
            response = DirectCast(request.GetResponse(), HttpWebResponse)
        Catch ex As WebException When ex.Response IsNot Nothing
            response = DirectCast(ex.Response, HttpWebResponse)
        End Try
        Using response
            Using reader As New StreamReader(response.GetResponseStream())
                Return (response.StatusCode, reader.ReadToEnd())
            End Using
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Server.HasExited Then Server.Kill()
        Server.WaitForExit()
        Server.Dispose()
    End Sub

End Class
