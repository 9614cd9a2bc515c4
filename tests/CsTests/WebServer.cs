using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;

/// <summary>
/// Serves a web part's src folder as ./run serve does (xsp4 --nonstop --address 127.0.0.1 --port P,
/// here the stand-in stubs/Xsp4 under mono) from the first test of a class to its end.
/// </summary>
public class WebServer : IDisposable
{
    private readonly Process server;
    public readonly string Url;

    public WebServer(string part, int port)
    {
        var top = Path.GetDirectoryName(new Uri(typeof(WebServer).Assembly.CodeBase).LocalPath);
        while (!File.Exists(Path.Combine(top, "Samples.sln"))) top = Path.GetDirectoryName(top);
        var psi = new ProcessStartInfo("mono", "\"" + Path.Combine(top, "stubs", "Xsp4", "bin", "Debug", "net48", "xsp4.exe") + "\" --nonstop --address 127.0.0.1 --port " + port)
        {
            WorkingDirectory = Path.Combine(top, part, "src"),
            UseShellExecute = false,
            RedirectStandardOutput = true,
        };
        server = Process.Start(psi);
        Url = "http://127.0.0.1:" + port + "/";
        // Wait until the port answers.
        var deadline = DateTime.Now.AddSeconds(30);
        while (true)
        {
            try
            {
                using (new TcpClient("127.0.0.1", port)) { }
                break;
            }
            catch (SocketException)
            {
                if (DateTime.Now > deadline || server.HasExited) { Dispose(); throw; }
                Thread.Sleep(100);
            }
        }
    }

    /// <summary>GETs the page; error pages are returned too.</summary>
    public (HttpStatusCode Status, string Body) Send(string page)
    {
        var request = (HttpWebRequest)WebRequest.Create(Url + page);
        request.Timeout = 60000;
        HttpWebResponse response;
        try { response = (HttpWebResponse)request.GetResponse(); }
        catch (WebException e) when (e.Response != null) { response = (HttpWebResponse)e.Response; }
        using (response)
        using (var reader = new StreamReader(response.GetResponseStream()))
            return (response.StatusCode, reader.ReadToEnd());
    }

    public void Dispose()
    {
        if (!server.HasExited) server.Kill();
        server.WaitForExit();
        server.Dispose();
    }
}
