/*
 * Builds the add-in with a VsHost.Host's DTE object placed directly in its private
 * ApplicationObject field. It then calls QueryStatus and Exec by command name, as the environment
 * would. The host records each command the add-in runs, so Exec's effect is read from
 * host.Commands. Every case makes a new host, so no recorded command carries over between cases.
 */
using System;
using System.IO;
using System.Reflection;
using EnvDTE;
using Xunit;

/// <summary>069 MyAddin: its command queried and run by name, as the environment (stubs/VsHost) does.</summary>
public class MyAddinTests
{
    /// <summary>
    /// The add-in with the environment's DTE object, as OnConnection would hand it over (its
    /// CreateWrapperOfType needs a COM object).
    /// </summary>
    static MyAddin.Connect Connected(VsHost.Host host)
    {
        var addin = new MyAddin.Connect();
        // OnConnection is skipped and the field is set by reflection; if ApplicationObject were
        // renamed, GetField would return null and this line would throw.
        typeof(MyAddin.Connect).GetField("ApplicationObject", BindingFlags.Instance | BindingFlags.NonPublic).SetValue(addin, host.Dte);
        return addin;
    }

    /// <summary>
    /// The host gets the add-in's project file, found five folders up from the test output, and the
    /// assembly holding Connect.
    /// </summary>
    static VsHost.Host Host() => new VsHost.Host(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../069_MyAddin/src/MyAddin.csproj"), typeof(MyAddin.Connect).Assembly);

    [Theory]
    [InlineData("MyAddIn.Connect.MyAddIn", vsCommandStatusTextWanted.vsCommandStatusTextWantedNone, vsCommandStatus.vsCommandStatusSupported | vsCommandStatus.vsCommandStatusEnabled)]
    [InlineData("MyAddIn.Connect.Other", vsCommandStatusTextWanted.vsCommandStatusTextWantedNone, vsCommandStatus.vsCommandStatusUnsupported)]
    [InlineData("MyAddIn.Connect.MyAddIn", vsCommandStatusTextWanted.vsCommandStatusTextWantedName, vsCommandStatus.vsCommandStatusInvisible)]
    public void QueryStatusAnswersForItsOwnCommandOnly(string command, vsCommandStatusTextWanted wanted, vsCommandStatus expected)
    {
        // status starts as Invisible, so the third case passes if QueryStatus leaves it unchanged
        // when a name is wanted.
        var status = vsCommandStatus.vsCommandStatusInvisible;
        object text = null;
        Connected(Host()).QueryStatus(command, wanted, ref status, ref text);
        Assert.Equal(expected, status);
    }

    [Theory]
    [InlineData("MyAddIn.Connect.MyAddIn", vsCommandExecOption.vsCommandExecOptionDoDefault, true, "Macros.MyMacros.Copyright.InsertCopyrightTag")]
    [InlineData("MyAddIn.Connect.Other", vsCommandExecOption.vsCommandExecOptionDoDefault, false, null)]
    [InlineData("MyAddIn.Connect.MyAddIn", vsCommandExecOption.vsCommandExecOptionShowHelp, false, null)]
    public void ExecRunsTheMacroForItsOwnCommandOnly(string command, vsCommandExecOption option, bool handled, string ran)
    {
        var host = Host();
        object varIn = null, varOut = null;
        // wasHandled starts true, so the false cases show that Exec cleared it; those cases must
        // also run no command, leaving host.Commands empty.
        var wasHandled = true;
        Connected(host).Exec(command, option, ref varIn, ref varOut, ref wasHandled);
        Assert.Equal(handled, wasHandled);
        Assert.Equal(ran == null ? new string[0] : new[] { ran }, host.Commands);
    }
}
