/*
 * Checks the pentagon shape: its five corner points for a 100 by 90 rectangle, and that drawing it
 * on a bitmap leaves red pixels on its outline.
 */
using System.Drawing;
using Drawing;
using Xunit;

/// <summary>002 Drawing: AdvancedShape, the pentagon that 019 MenuDemo plugs into its Tools/Draw menu.</summary>
public class DrawingTests
{
    [Fact]
    public void PentagonPointsRunClockwiseFromTheTop()
    {
        // For 100 by 90 the top point sits at half the width, the side points a third of the way
        // down (30), and the bottom points at a quarter and three quarters of the width.
        Assert.Equal(new[] { new Point(50, 0), new Point(0, 30), new Point(25, 90), new Point(75, 90), new Point(100, 30) }, new AdvancedShape().GetPoints(new Rectangle(0, 0, 100, 90)));
    }

    [Fact]
    public void PentagonDrawsItsOutlineInRed()
    {
        using (var picture = new Bitmap(120, 120))
        {
            using (var g = Graphics.FromImage(picture))
            {
                new AdvancedShape().Draw(g, new Rectangle(10, 10, 100, 90));
            }
            // The rectangle starts at (10,10), so (60,10) is the top point and (60,100) is on the
            // bottom edge (10 + 90).
            Assert.Equal(Color.Red.ToArgb(), picture.GetPixel(60, 10).ToArgb());
            Assert.Equal(Color.Red.ToArgb(), picture.GetPixel(60, 100).ToArgb());
        }
    }
}
