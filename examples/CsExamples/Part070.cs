using System;
using System.IO;
using EnvDTE;

/// <summary>
/// 070 MyWizard: the wizard executed as the environment executes a wizard: Execute with the DTE
/// object (of a solution holding the wizard's own project), no owner window and no parameters;
/// it shows its box and reports its result.
/// </summary>
public static class Part070
{
    public static void Run()
    {
        var host = new VsHost.Host(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../070_MyWizard/src/MyWizard.csproj"), typeof(MyWizard.Connect).Assembly);
        object[] contextParams = new object[0], customParams = new object[0];
        var result = wizardResult.wizardResultFailure;
        new MyWizard.Connect().Execute(host.Dte, IntPtr.Zero, ref contextParams, ref customParams, ref result);
        Console.WriteLine("Execute: " + result);
    }
}
