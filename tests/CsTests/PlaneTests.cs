/*
 * Checks the Plane form's painting and its WriteTailNumber method through Trace output. DebugLines
 * collects the lines an action writes through Trace. Shows scans a rectangle of a bitmap for a
 * given colour. The painting test calls the form's OnPaint by reflection onto a bitmap. It then
 * looks for white but not violet pixels in the top area, and violet pixels in a lower one.
 */
using System;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

public class PlaneTests
{
    /// <summary>Returns the lines the action writes to the debug output.</summary>
    static string[] DebugLines(Action action)
    {
        var text = new StringWriter();
        var listener = new TextWriterTraceListener(text);
        Trace.Listeners.Add(listener);
        try { action(); }
        finally { Trace.Listeners.Remove(listener); }
        return text.ToString().Split(new[] { Environment.NewLine }, StringSplitOptions.RemoveEmptyEntries);
    }

    /// <summary>
    /// Every pixel of the area is read, and one matching pixel is enough; the area must lie inside
    /// the bitmap, or GetPixel throws.
    /// </summary>
    static bool Shows(Bitmap shot, Rectangle area, Color color) =>
        (from x in Enumerable.Range(area.Left, area.Width) from y in Enumerable.Range(area.Top, area.Height)
         select shot.GetPixel(x, y).ToArgb()).Contains(color.ToArgb());

    [Fact]
    public void PaintsBothPlanesTailNumbers()
    {
        using (var form = new Plane.Form1())
        using (var shot = new Bitmap(form.ClientSize.Width, form.ClientSize.Height))
        {
            form.Show();
            string[] lines;
            using (var g = Graphics.FromImage(shot))
                lines = DebugLines(() => typeof(Control).GetMethod("OnPaint", BindingFlags.Instance | BindingFlags.NonPublic)
                    .Invoke(form, new object[] { new PaintEventArgs(g, form.ClientRectangle) }));
            Assert.True(Shows(shot, new Rectangle(10, 10, 200, 50), Color.White));
            Assert.False(Shows(shot, new Rectangle(10, 10, 200, 50), Color.Violet));
            Assert.True(Shows(shot, new Rectangle(250, 250, 200, 50), Color.Violet));
            Assert.Equal(new[] { "N0000X", "SingleEngineLand.WriteTailNumber" }, lines);
        }
    }

    [Fact]
    public void WriteTailNumberFollowsTheDeclaredTypeAndTheTailNumberGetter()
    {
        var single = new Plane.ClassPlane.SingleEngineLand { TailNumber = "N1" };
        var multi = new Plane.ClassPlane.MultiEngineLand { TailNumber = "N2" };
        // Through a Plane reference the hiding method is not called; MultiEngineLand's getter names its type.
        Assert.Equal(new[] { "N1", "MultiEngineLand", "N2" },
            DebugLines(() => { ((Plane.ClassPlane.Plane)single).WriteTailNumber(); multi.WriteTailNumber(); }));
    }
}
