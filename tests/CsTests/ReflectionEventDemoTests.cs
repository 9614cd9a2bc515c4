/*
 * Runs the form's Main, which returns only once its form closes. A 100 ms timer ticking inside the
 * message loop records the newest open form's title and control texts, then closes that form.
 */
using System.Linq;
using System.Windows.Forms;
using Xunit;

public class ReflectionEventDemoTests
{
    [Fact]
    public void StartsOnItsOwnWithItsLabel()
    {
        string[] seen = null;
        // A Forms timer ticks on this thread inside Main's message loop, so the form can be read
        // and closed from the tick.
        using (var timer = new Timer { Interval = 100 })
        {
            timer.Tick += (s, e) =>
            {
                var form = Application.OpenForms.Cast<Form>().Last();
                seen = new[] { form.Text }.Concat(form.Controls.Cast<Control>().Select(c => c.Text)).ToArray();
                form.Close();
            };
            timer.Start();
            ReflectionEventDemo.Form1.Main();
        }
        Assert.Equal(new[] { "Reflection and Event Demo", "This form created by ReflectionDemo. Click form!" }, seen);
    }
}
