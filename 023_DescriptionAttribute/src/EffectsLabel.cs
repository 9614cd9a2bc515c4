/*
 * Label subclass adding a ShadowColor property; changing it invalidates the control so it
 * repaints.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
namespace DescriptionAttribute
{
	public partial class EffectsLabel : Label
	{
		public EffectsLabel() : base()
		{
		}
		public Color ShadowColor {
			get { return FShadowColor; }
			set {
				// An unchanged color returns early, so no redraw is requested.
				if (value.Equals(FShadowColor))
				{
					return;
				}
				FShadowColor = value;
				this.Invalidate();
			}
		}
		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
		}
	}
}
