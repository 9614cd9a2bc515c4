using Microsoft.VisualBasic;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace OverloadingSharedMembers
{
	public class Form1 : Form
	{
		[AccessedThroughProperty("Button1")]
		private Button _Button1;
		private Container components;

		public Form1()
		{

			//This call is required by the Windows Form Designer.
			InitializeComponent();

		}
		[STAThread]
		public static void Main()
		{
			Application.Run(new Form1());
		}
		
		//Form overrides dispose to clean up the component list.
		protected override void Dispose(bool disposing)
		{
			// Managed components are released only on an explicit Dispose. During finalization
			// they may already be gone.
			if (disposing)
			{
                if (components != null)
                {
                    components.Dispose();
                }
			}
			// The base form is disposed last, after the owned components.
			base.Dispose(disposing);
		}

        internal virtual Button Button1
        {
            get
            {
                return _Button1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Unhook the handler from the outgoing button first. Otherwise the old button
                // would still raise Button1_Click, and assigning the same button again would
                // subscribe it twice.
                if (_Button1 != null)
                {
                    _Button1.Click -= Button1_Click;
                }
                _Button1 = value;
                if (_Button1 != null)
                {
                    _Button1.Click += Button1_Click;
                }
            }
        }

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
		[DebuggerStepThrough()]
        private void InitializeComponent()
        {
			Button1 = new Button();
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

        private void Button1_Click(object sender, EventArgs e)
        {
            // The compiler picks each overload from the argument's compile-time type: this call
            // takes the string version, and 43 takes the int version.
            HasOverloaded.Print("Hello World!");
            HasOverloaded.Print(43);
        }
	}
}
