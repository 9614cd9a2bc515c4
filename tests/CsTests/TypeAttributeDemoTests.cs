/*
 * Starts AddOneForm's Main and, from a timer tick inside its message loop, records the newest open
 * form's type name, title and control texts. The tick then closes that form so that Main can
 * return.
 */
using System.Linq;
using System.Windows.Forms;
using Xunit;

public class TypeAttributeDemoTests
{
    [Fact]
    public void StartRunsTheAddOneForm()
    {
        string[] seen = null;
        using (var timer = new Timer { Interval = 100 })
        {
            timer.Tick += (s, e) =>
            {
                // Last picks the form opened most recently, which is the one that Main started.
                var form = Application.OpenForms.Cast<Form>().Last();
                seen = new[] { form.GetType().Name, form.Text }.Concat(form.Controls.Cast<Control>().Select(c => c.Text)).ToArray();
                form.Close();
            };
            timer.Start();
            TypeAttributeDemo.AddOneForm.Main();
        }
        Assert.Equal(new[] { "AddOneForm", "Class Attribute Demo and Threading Example", "Total", "TextBox1", "Add One" }, seen);
    }
}
