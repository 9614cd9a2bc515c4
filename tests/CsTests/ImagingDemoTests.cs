/*
 * Drives the imaging form in this process. The form lists the pictures in an Images folder found
 * relative to the current directory, shows the one picked in the combo box, and turns it when the
 * button is clicked. A private field read by reflection gives the bitmap being shown. Open
 * switches the working folder only while the form is built and shown. One test uses the sample's
 * own folder; the other uses a temporary copy holding one picture and one text file.
 */
using System;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using Xunit;

public class ImagingDemoTests
{
    /// <summary>
    /// Walks up from the test binaries until it reaches the folder that holds Samples.sln, then
    /// returns that folder's 036_ImagingDemo.
    /// </summary>
    static string PartFolder()
    {
        var dir = AppDomain.CurrentDomain.BaseDirectory;
        while (!File.Exists(Path.Combine(dir, "Samples.sln"))) dir = Path.GetDirectoryName(dir);
        return Path.Combine(dir, "036_ImagingDemo");
    }

    /// <summary>
    /// AnImage holds the bitmap the form displays; its size shows a rotation, and its identity
    /// shows whether a pick replaced it.
    /// </summary>
    static Bitmap Shown(ImagingDemo.Form1 form) =>
        (Bitmap)typeof(ImagingDemo.Form1).GetField("AnImage", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);

    // Starts the form in dir/src, the folder ./run starts it from, so ..\Images\ is dir/Images.
    static ImagingDemo.Form1 Open(string dir)
    {
        var saved = Environment.CurrentDirectory;
        Environment.CurrentDirectory = Path.Combine(dir, "src");
        try
        {
            var form = new ImagingDemo.Form1();
            form.Show();
            return form;
        }
        finally { Environment.CurrentDirectory = saved; }
    }

    [Fact]
    public void LoadListsTheImagesPickingOneShowsItAndRotateFlipTurnsIt()
    {
        using (var form = Open(PartFolder()))
        {
            var names = form.ComboBox1.Items.Cast<string>().Select(Path.GetFileName).OrderBy(n => n).ToArray();
            Assert.Equal(new[] { "Blank1.png", "Blank2.png" }, names);
            // The list holds full paths, so the entry is found by how its name ends.
            form.ComboBox1.SelectedIndex = form.ComboBox1.Items.Cast<string>().ToList().FindIndex(n => n.EndsWith("Blank1.png"));
            Assert.Equal(new Size(160, 120), Shown(form).Size);
            form.Refresh(); // paints the picture, as the program does before a click
            form.Button1.PerformClick();
            // 160 by 120 becoming 120 by 160 shows that the click turned the picture a quarter
            // turn.
            Assert.Equal(new Size(120, 160), Shown(form).Size);
        }
    }

    [Fact]
    public void PickingAFileThatIsNoImageSaysWhyAndKeepsThePicture()
    {
        var dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "imaging-" + Guid.NewGuid())).FullName;
        Directory.CreateDirectory(Path.Combine(dir, "src"));
        Directory.CreateDirectory(Path.Combine(dir, "Images"));
        File.Copy(Path.Combine(PartFolder(), "Images", "Blank2.png"), Path.Combine(dir, "Images", "a.png"));
        File.WriteAllText(Path.Combine(dir, "Images", "b.txt"), "not a picture");
        try
        {
            using (var form = Open(dir))
            {
                form.ComboBox1.SelectedIndex = form.ComboBox1.Items.IndexOf(Path.Combine(dir, "Images", "a.png"));
                var picture = Shown(form);
                // Picking b.txt must raise exactly one dialog, and AnImage must still be the same
                // bitmap object loaded from a.png.
                var shown = Dialogs.Answer(() => form.ComboBox1.SelectedIndex = form.ComboBox1.Items.IndexOf(Path.Combine(dir, "Images", "b.txt")));
                Assert.Single(shown);
                Assert.Same(picture, Shown(form));
            }
        }
        finally { Directory.Delete(dir, true); }
    }
}
