/*
 * Runs Form2's Main with an answer that clicks the clone button twice, records the control names,
 * and then clicks OK. It checks that one dialog titled Form2 was shown and that the clones are
 * named Button4 and Button5. It also checks that a clone copies Button2's text and size, and that
 * OK gives DialogResult.OK.
 */
using System.Linq;
using System.Windows.Forms;
using Xunit;

public class ModalDialogDemoTests
{
    [Fact]
    public void StartShowsForm2ModalCreateCloneAddsNamedCopiesAndOkCloses()
    {
        string[] names = null;
        Button clone = null, original = null;
        var result = DialogResult.None;
        var shown = Dialogs.Answer(ModalDialogDemo.Form2.Main, (form, text) =>
        {
            var dialog = (ModalDialogDemo.Form2)form;
            dialog.Button2.PerformClick();
            dialog.Button2.PerformClick();
            names = dialog.Controls.Cast<Control>().Select(c => c.Name).ToArray();
            clone = (Button)dialog.Controls["Button4"];
            original = dialog.Button2;
            dialog.Button1.PerformClick();
            result = dialog.DialogResult;
            // The returned value is handed back as the modal dialog's answer.
            return result;
        });
        Assert.Equal(new[] { "Form2" }, shown);
        // Named on from the count of controls there were at the first clone.
        Assert.Equal(new[] { "Button2", "Button1", "Button4", "Button5" }, names);
        Assert.Equal((original.Text, original.Size), (clone.Text, clone.Size));
        Assert.Equal(DialogResult.OK, result);
    }
}
