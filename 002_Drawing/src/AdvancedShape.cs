/*
 * Defines a contract for shapes that supply their own menu entry and draw themselves into a
 * rectangle, with one implementation that outlines a red pentagon fitted to the given bounds.
 */
namespace Drawing
{
	using System;
	using System.Drawing;
	using System.Windows.Forms;

	public interface PluggableShape
	{
		MenuItem GetMenuItem(EventHandler Click);
		void Draw(Graphics Graphics, Rectangle Rect);

	}
	public class AdvancedShape : PluggableShape
	{
		public AdvancedShape()
		{

		}
		#region "Functions"
		public MenuItem GetMenuItem(EventHandler Click)
		{
			MenuItem vMenu = new MenuItem("Pentagon");
			vMenu.Click += Click;
			return vMenu;
		}
		/// <summary>
		/// Returns the five corners in drawing order, so DrawPolygon traces the outline without
		/// crossing edges; for example, Rect (0,0,120,90) gives (60,0), (0,30), (30,90), (90,90),
		/// (120,30). Checked arithmetic throws OverflowException instead of wrapping when a
		/// coordinate overflows.
		/// </summary>
		public Point[] GetPoints(Rectangle Rect)
		{
			Point Tip = new Point(checked((int)System.Math.Round(Rect.X + Rect.Width / 2.0)), Rect.Y);
			Point Left = new Point(Rect.X, checked((int)System.Math.Round(Rect.Y + Rect.Height / 3.0)));
			Point LeftTip = checked(new Point((int)System.Math.Round(Rect.X + Rect.Width / 4.0), Rect.Y + Rect.Height));
			Point RightTip = checked(new Point((int)System.Math.Round(Rect.X + Rect.Width * 3 / 4.0), Rect.Y + Rect.Height));
			Point Right = checked(new Point(Rect.X + Rect.Width, (int)System.Math.Round(Rect.Y + Rect.Height / 3.0)));
			return new[] { Tip, Left, LeftTip, RightTip, Right };
		}
		
		public void Draw(Graphics Graphics, Rectangle Rect)
		{
			Graphics.DrawPolygon(Pens.Red, GetPoints(Rect));
		}
		#endregion
	}
}
