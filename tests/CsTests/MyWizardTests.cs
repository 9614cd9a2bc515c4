/*
 * Calls the wizard's Execute with no application object and empty parameter arrays, answers its
 * one box with Cancel, and checks that the wizard still reports success.
 */
using System.Windows.Forms;
using System;
using EnvDTE;
using Xunit;

/// <summary>070 MyWizard: the wizard executed as the environment executes it.</summary>
public class MyWizardTests
{
    [Fact]
    public void ExecuteShowsItsBoxAndReportsSuccess()
    {
        object[] contextParams = new object[0], customParams = new object[0];
        // result starts as failure, so the success check passes only if Execute writes it.
        var result = wizardResult.wizardResultFailure;
        var shown = Dialogs.Answer(() => new MyWizard.Connect().Execute(null, IntPtr.Zero, ref contextParams, ref customParams, ref result), (f, t) => DialogResult.Cancel);
        Assert.Equal(new[] { "MyWizard" }, shown);
        Assert.Equal(wizardResult.wizardResultSuccess, result);
    }
}
