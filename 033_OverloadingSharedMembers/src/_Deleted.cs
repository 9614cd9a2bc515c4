/*
 * Declares a form class whose TextBox1 setter, not a constructor or handler, creates a button and
 * lays out the window, and whose Main runs a Form1 window.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace OverloadingSharedMembers
{
	[SpecialName]
	public partial class _Deleted : Form
	{
		[AccessedThroughProperty("Button1")]
		private Button _Button1;
		[AccessedThroughProperty("TextBox1")]
		private TextBox _TextBox1;
		private Container components;

		internal virtual TextBox TextBox1
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				Button1 = new Button();
				// Layout is suspended while the button is placed and sized, so the form arranges
				// itself once at ResumeLayout.
				SuspendLayout();
				Button1.Location = new Point(160, 40);
				Button1.Name = "Button1";
				Button1.Size = new Size(88, 32);
				Button1.TabIndex = 0;
				Button1.Text = "Overloaded";
				//
				//Button1
				//
				AutoScaleBaseSize = new Size(6, 15);
				ClientSize = new Size(292, 268);
				Controls.AddRange(new Control[] { Button1});
				Name = "Form1";
				Text = "Form1";
				ResumeLayout(false);
			}
		}

		public _Deleted()
		{

			//This call is required by the Windows Form Designer.
			InitializeComponent();

		}
		[STAThread]
		public static void Main()
		{
			// Marks the thread single-threaded apartment, as Windows Forms needs, before the
			// message loop starts.
			System.Threading.Thread.CurrentThread.ApartmentState = System.Threading.ApartmentState.STA;
			Application.Run(new Form1());
		}

	}
	
}
