/*
 * Marks a form with a component Description attribute and gives it a "Total" label, a text box and
 * an "Add One" button, and a static Main that runs an AddOneForm on an STA thread.
 */
using System.Diagnostics;
using Microsoft.VisualBasic;
using System;
using System.Windows.Forms;
using System.Runtime.CompilerServices;

namespace TypeAttributeDemo
{
	
	[System.ComponentModel.Description("Main form for the TypeAttributeDemo.sln")]
	public partial class _Deleted : System.Windows.Forms.Form
	{
		#region "Windows Form Designer generated code "
		private System.ComponentModel.IContainer components;

        [STAThread]
		public static void Main()
		{
			System.Threading.Thread.CurrentThread.ApartmentState = System.Threading.ApartmentState.STA;
            Application.Run(new AddOneForm());
		}
		/// <summary>
		/// Each control is created, then placed and sized while layout is suspended; the tab order
		/// is button 0, text box 1, label 2.
		/// </summary>
		[DebuggerStepThrough()]
		private void InitializeComponent()
		{
			this.TextBox1 = new System.Windows.Forms.TextBox();
			this.Label1 = new System.Windows.Forms.Label();
			this.Button1 = new System.Windows.Forms.Button();
			SuspendLayout();
			TextBox1.Location = new System.Drawing.Point(120, 48);
			TextBox1.Name = "TextBox1";
			TextBox1.Size = new System.Drawing.Size(272, 22);
			TextBox1.TabIndex = 1;
			TextBox1.Text = "TextBox1";
			Label1.Location = new System.Drawing.Point(16, 48);
			Label1.Name = "Label1";
			Label1.Size = new System.Drawing.Size(88, 23);
			Label1.TabIndex = 2;
			Label1.Text = "Total";
			Button1.Location = new System.Drawing.Point(432, 40);
			Button1.Name = "Button1";
			Button1.Size = new System.Drawing.Size(80, 32);
			Button1.TabIndex = 0;
			Button1.Text = "Add One";
			AutoScaleBaseSize = new System.Drawing.Size(6, 15);
			ClientSize = new System.Drawing.Size(584, 184);
			Controls.AddRange(new System.Windows.Forms.Control[] {this.Label1,
		this.TextBox1,
		this.Button1});
			Name = "Form1";
			Text = "Class Attribute Demo and Threading Example";
			ResumeLayout(false);
		}

        internal virtual Button Button1
        {
            get;
            // The Synchronized attribute makes this setter lock on the form instance for the
            // duration of the assignment.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set;
        }

        internal virtual TextBox TextBox1
        {
            get;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set;
        }

        internal virtual Label Label1
        {
            get;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set;
        }
            #endregion

        private void Form1_Load(System.Object sender, System.EventArgs e)
		{
		}
    }
}
