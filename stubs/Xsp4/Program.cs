// Stand-in for Mono's xsp4 web server (Debian's mono-xsp4 4.2 does not start on Mono 6.8: its
// HTTPS code needs Mono.Security.Protocol.Tls, which that Mono no longer ships). It serves the
// ASP.NET application in the current folder over plain HTTP through System.Web's own hosting,
// and takes xsp4's options --address, --port and --nonstop.
using System;
using System.IO;
using System.Net;
using System.Reflection;
using System.Threading;
using System.Web;
using System.Web.Hosting;

public static class Program
{
    public static void Main(string[] args)
    {
        string address = "0.0.0.0";
        int port = 8080;
        bool nonstop = false;
        for (int i = 0; i < args.Length; i++)
        {
            if (args[i] == "--address") address = args[++i];
            else if (args[i] == "--port") port = int.Parse(args[++i]);
            else if (args[i] == "--nonstop") nonstop = true;
        }
        var host = CreateHost(Directory.GetCurrentDirectory() + "/");
        host.Start(address, port);
        Console.WriteLine("Listening on address: {0}, port: {1}, root directory: {2}", address, port, Directory.GetCurrentDirectory());
        if (nonstop) Thread.Sleep(Timeout.Infinite);
        Console.WriteLine("Hit Return to stop the server.");
        Console.ReadLine();
    }

    /// <summary>
    /// The application's domain as System.Web's ApplicationHost sets it up; the host class is
    /// loaded there from this file, since the application's bin folder does not hold it.
    /// </summary>
    private static Host CreateHost(string root)
    {
        var setup = new AppDomainSetup { ApplicationBase = root, PrivateBinPath = "bin", ConfigurationFile = Path.Combine(root, "Web.config"), ApplicationName = root };
        setup.DynamicBase = Path.Combine(Path.GetTempPath(), "xsp4-" + Environment.UserName);
        var domain = AppDomain.CreateDomain("xsp4", null, setup);
        string[] data = { ".appPath", root, ".appVPath", "/", ".hostingVirtualPath", "/", ".appDomain", "*", ".appId", "xsp4", ".domainId", "xsp4",
                          ".hostingInstallDir", Path.GetDirectoryName(typeof(object).Assembly.Location), "DataDirectory", Path.Combine(root, "App_Data"), ".:!MonoAspNetHostedApp!:.", "yes" };
        for (int i = 0; i < data.Length; i += 2) domain.SetData(data[i], data[i + 1]);
        return (Host)domain.CreateInstanceFromAndUnwrap(typeof(Host).Assembly.Location, typeof(Host).FullName);
    }
}

/// <summary>Lives in the application's domain: takes each request from the listener to ASP.NET.</summary>
public class Host : MarshalByRefObject
{
    private readonly HttpListener listener = new HttpListener();

    public Host()
    {
        // What System.Web's ApplicationHost does in a new application's domain before its host;
        // compiled pages go to the dynamic folder.
        Directory.CreateDirectory(HttpRuntime.CodegenDir);
        typeof(ApplicationHost).GetMethod("SetHostingEnvironment", BindingFlags.NonPublic | BindingFlags.Static).Invoke(null, null);
    }

    public override object InitializeLifetimeService() { return null; }

    public void Start(string address, int port)
    {
        listener.Prefixes.Add("http://" + address + ":" + port + "/");
        // Requests to localhost name that host, not the address.
        if (IPAddress.IsLoopback(IPAddress.Parse(address))) listener.Prefixes.Add("http://localhost:" + port + "/");
        listener.Start();
        new Thread(() => { while (true) HttpRuntime.ProcessRequest(new Request(listener.GetContext())); }) { IsBackground = true }.Start();
    }
}

/// <summary>One request: read from the listener's context, the answer gathered and sent at its end.</summary>
public class Request : SimpleWorkerRequest
{
    private readonly HttpListenerContext context;
    private readonly byte[] body;
    private readonly MemoryStream answer = new MemoryStream();
    private bool sent;

    public Request(HttpListenerContext context)
        : base(context.Request.Url.AbsolutePath.TrimStart('/'), context.Request.Url.Query.TrimStart('?'), TextWriter.Null)
    {
        this.context = context;
        var read = new MemoryStream();
        context.Request.InputStream.CopyTo(read);
        body = read.ToArray();
    }

    public override string GetHttpVerbName() { return context.Request.HttpMethod; }
    public override string GetRawUrl() { return context.Request.RawUrl; }
    public override string GetRemoteAddress() { return context.Request.RemoteEndPoint.Address.ToString(); }
    public override int GetRemotePort() { return context.Request.RemoteEndPoint.Port; }
    public override string GetLocalAddress() { return context.Request.LocalEndPoint.Address.ToString(); }
    public override int GetLocalPort() { return context.Request.LocalEndPoint.Port; }
    public override string GetKnownRequestHeader(int index) { return context.Request.Headers[GetKnownRequestHeaderName(index)]; }
    public override string GetUnknownRequestHeader(string name) { return context.Request.Headers[name]; }

    public override string[][] GetUnknownRequestHeaders()
    {
        var headers = context.Request.Headers;
        var all = new string[headers.Count][];
        for (int i = 0; i < headers.Count; i++) all[i] = new[] { headers.GetKey(i), headers.Get(i) };
        return all;
    }

    public override byte[] GetPreloadedEntityBody() { return body; }
    public override bool IsEntireEntityBodyIsPreloaded() { return true; }

    public override void SendStatus(int statusCode, string statusDescription)
    {
        context.Response.StatusCode = statusCode;
        context.Response.StatusDescription = statusDescription;
    }

    public override void SendKnownResponseHeader(int index, string value) { SendUnknownResponseHeader(GetKnownResponseHeaderName(index), value); }

    public override void SendUnknownResponseHeader(string name, string value)
    {
        // The listener writes the length and connection headers itself.
        if (name == "Content-Type") context.Response.ContentType = value;
        else if (name != "Content-Length" && name != "Transfer-Encoding" && name != "Connection" && name != "Keep-Alive") context.Response.AppendHeader(name, value);
    }

    public override void SendResponseFromMemory(byte[] data, int length) { answer.Write(data, 0, length); }

    public override void SendResponseFromFile(string filename, long offset, long length)
    {
        using (var file = File.OpenRead(filename))
        {
            file.Seek(offset, SeekOrigin.Begin);
            var data = new byte[length];
            answer.Write(data, 0, file.Read(data, 0, data.Length));
        }
    }

    public override void FlushResponse(bool finalFlush) { if (finalFlush) EndOfRequest(); }

    public override void EndOfRequest()
    {
        if (sent) return;
        sent = true;
        context.Response.ContentLength64 = answer.Length;
        context.Response.OutputStream.Write(answer.GetBuffer(), 0, (int)answer.Length);
        context.Response.Close();
    }
}
