using System;
using System.IO;
using System.Reflection;
using EnvDTE;

/// <summary>
/// 069 MyAddin: the add-in's command queried and run by its full name, as the environment does
/// (QueryStatus, then Exec of "MyAddIn.Connect.MyAddIn"), in an environment whose solution holds the
/// add-in's own project. OnConnection wraps the COM object it is handed, which needs COM: it fails
/// here, so the host does in code what it would have done and hands the add-in the DTE object.
/// </summary>
public static class Part069
{
    public static void Run()
    {
        var host = new VsHost.Host(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../069_MyAddin/src/MyAddin.csproj"), typeof(MyAddin.Connect).Assembly);
        var addin = new MyAddin.Connect();
        Array custom = new object[0];
        try { addin.OnConnection(host.Dte, Extensibility.ext_ConnectMode.ext_cm_Startup, null, ref custom); }
        catch (ArgumentException e) { Console.WriteLine("OnConnection: " + e.Message); }
        typeof(MyAddin.Connect).GetField("ApplicationObject", BindingFlags.Instance | BindingFlags.NonPublic).SetValue(addin, host.Dte);

        var status = vsCommandStatus.vsCommandStatusUnsupported;
        object text = null, varIn = null, varOut = null;
        addin.QueryStatus("MyAddIn.Connect.MyAddIn", vsCommandStatusTextWanted.vsCommandStatusTextWantedNone, ref status, ref text);
        Console.WriteLine("QueryStatus: " + (status == (vsCommandStatus.vsCommandStatusSupported | vsCommandStatus.vsCommandStatusEnabled) ? "supported and enabled" : status.ToString()));
        var handled = false;
        addin.Exec("MyAddIn.Connect.MyAddIn", vsCommandExecOption.vsCommandExecOptionDoDefault, ref varIn, ref varOut, ref handled);
        Console.WriteLine("Exec: handled " + handled + "; the environment ran " + string.Join(", ", host.Commands));
    }
}
