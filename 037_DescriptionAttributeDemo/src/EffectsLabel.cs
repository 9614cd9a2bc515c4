/*
 * Draws a label with a shadow copy of its text. The text is first painted in the shadow color,
 * offset two pixels up and left, and then the label's usual painting draws the normal text over
 * it. The shadow's alignment and direction come from the label's TextAlign and RightToLeft
 * settings, mapped into a StringFormat. Changing ShadowColor repaints the control.
 */
namespace DescriptionAttributeDemo;
using System;
using System.Drawing;
using System.Windows.Forms;

public partial class EffectsLabel : Label {
    public EffectsLabel() => this.FShadowColor = Color.WhiteSmoke;

    public Color ShadowColor {
        get { return FShadowColor; }
        set {
            // Setting the same color returns early, so no repaint is queued.
            if (value.Equals(FShadowColor))
                return;
            FShadowColor = value;
            this.Invalidate();
        }
    }

    protected override void OnPaint(PaintEventArgs e) {
        // The (-2, -2) origin places the shadow up and left of the text that the base label draws.
        var rect = new RectangleF(-2, -2, this.Width, this.Height);
        e.Graphics.DrawString(this.Text, this.Font, this.ShadowBrush(), rect, this.FormatObject());
        // This runs after the shadow is drawn, so the regular text lands on top of it.
        base.OnPaint(e);
    }

    private StringFormat FormatObject() {
        var fmt = new StringFormat();
        this.SetLineAlignment(fmt);
        this.SetAlignment(fmt);
        // Any value other than No, including Inherit, gives right-to-left drawing.
        if (this.RightToLeft != RightToLeft.No)
            fmt.FormatFlags |= StringFormatFlags.DirectionRightToLeft;
        return fmt;
    }

    private void SetLineAlignment(StringFormat FormatObject) {
        var talign = this.TextAlign;
        switch (true) {
            // ContentAlignment values are bit flags that rise by row (Top 1–4, Middle 16–64,
            // Bottom 256–1024), so each row is a numeric range. For example, MiddleCenter is 32,
            // which falls in 16..64 and gets Center.
            case true when talign is >= ContentAlignment.BottomLeft and <= ContentAlignment.BottomRight:
                FormatObject.LineAlignment = StringAlignment.Far;
                break;
            case true when talign is >= ContentAlignment.MiddleLeft and <= ContentAlignment.MiddleRight:
                FormatObject.LineAlignment = StringAlignment.Center;
                break;
            case true when talign is >= ContentAlignment.TopLeft and <= ContentAlignment.TopRight:
                FormatObject.LineAlignment = StringAlignment.Near;
                break;
        }
    }

    private void SetAlignment(StringFormat FormatObject) {
        var talign = this.TextAlign;
        switch (true) {
            // Columns don't form numeric ranges, so each column is matched by listing its three
            // flags.
            case true when talign == ContentAlignment.TopLeft || talign == ContentAlignment.MiddleLeft || talign == ContentAlignment.BottomLeft:
                FormatObject.Alignment = StringAlignment.Near;
                break;
            case true when talign == ContentAlignment.TopCenter || talign == ContentAlignment.MiddleCenter || talign == ContentAlignment.BottomCenter:
                FormatObject.Alignment = StringAlignment.Center;
                break;
            case true when talign == ContentAlignment.TopRight || talign == ContentAlignment.MiddleRight || talign == ContentAlignment.BottomRight:
                FormatObject.Alignment = StringAlignment.Far;
                break;
        }
    }
}
