/*
 * Checks EffectsLabel's drop shadow by painting the label into a bitmap and finding the bounds of
 * the pixels in a given colour. Each label draws a bold 20-point "X" on white in a 300 by 150 box,
 * with distinct text and shadow colours, so each colour's pixels can be told apart.
 */
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DescriptionAttributeDemo;
using Xunit;

public class DescriptionAttributeDemoTests
{
    /// <summary>Paints the label and returns the bounds of the pixels of the given colour.</summary>
    static Rectangle Bounds(EffectsLabel label, Color color)
    {
        using (var shot = new Bitmap(label.Width, label.Height))
        {
            label.DrawToBitmap(shot, new Rectangle(Point.Empty, shot.Size));
            var points = (from x in Enumerable.Range(0, shot.Width) from y in Enumerable.Range(0, shot.Height)
                          where shot.GetPixel(x, y).ToArgb() == color.ToArgb() select new Point(x, y)).ToList();
            // Without this check, Min would throw on an empty list; failing here says the colour
            // was never painted.
            Assert.NotEmpty(points);
            // Right and bottom sit one past the last matching pixel, so Width and Height count
            // pixels.
            return Rectangle.FromLTRB(points.Min(p => p.X), points.Min(p => p.Y), points.Max(p => p.X) + 1, points.Max(p => p.Y) + 1);
        }
    }

    static EffectsLabel Label(Color fore, Color shadow, ContentAlignment align = ContentAlignment.MiddleCenter) =>
        new EffectsLabel { Text = "X", Font = new Font(FontFamily.GenericSansSerif, 20, FontStyle.Bold), Size = new Size(300, 150),
            BackColor = Color.White, ForeColor = fore, ShadowColor = shadow, TextAlign = align, RightToLeft = RightToLeft.No };

    [Fact]
    public void TheShadowIsTheTextInShadowColorTwoPixelsUpAndLeft()
    {
        using (var label = Label(Color.Blue, Color.Red))
        {
            var text = Bounds(label, Color.Blue);
            var shadow = Bounds(label, Color.Red);
            // Only the top-left corners are compared; the shadow is the same glyph, only offset.
            Assert.Equal(new Point(text.X - 2, text.Y - 2), shadow.Location);
        }
    }

    [Theory]
    [InlineData(ContentAlignment.TopLeft, 0, 0)]
    [InlineData(ContentAlignment.MiddleCenter, 1, 1)]
    [InlineData(ContentAlignment.BottomRight, 2, 2)]
    public void TheShadowFollowsTextAlign(ContentAlignment align, int column, int row)
    {
        // White text on white shows only the shadow; its centre falls in the aligned third.
        using (var label = Label(Color.White, Color.Black, align))
        {
            var shadow = Bounds(label, Color.Black);
            // Maps the shadow's centre to a third of the label: a centre at x = 150 in a 300-wide
            // label gives 150 * 3 / 300 = 1, the middle column.
            Assert.Equal(column, (shadow.Left + shadow.Width / 2) * 3 / label.Width);
            // Same for rows: a centre at y = 140 of 150 gives 140 * 3 / 150 = 2, the bottom row.
            Assert.Equal(row, (shadow.Top + shadow.Height / 2) * 3 / label.Height);
        }
    }
}
