/*
 * Label subclass whose paint override only defers to the base Label drawing.
 */
using System.ComponentModel;
using System.Windows.Forms;
namespace DescriptionAttribute
{
	[System.Runtime.CompilerServices.SpecialName()]
	public class _Deleted : Label
	{
		public _Deleted() : base()
		{
		}
		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
		}
	}
}
