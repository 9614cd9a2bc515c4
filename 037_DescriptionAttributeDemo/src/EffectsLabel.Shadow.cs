namespace DescriptionAttributeDemo;
using System.Drawing;

public partial class EffectsLabel {
    private Color FShadowColor;

    // The brush OnPaint draws the shadow text with.
    private Brush ShadowBrush() => new SolidBrush(ShadowColor);
}
