/*
 * Implements a form with an OK button and a "Create Clone" button, where each click of the latter
 * adds a new button copying its text and size, stacked below it. Assigning the Button2 property
 * attaches the click handler. That handler calls CreateButton, which names each copy through
 * UniqueName, a counter set up once from the control count on first use.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Threading;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ModalDialogDemo
{
	public partial class Form2 : System.Windows.Forms.Form
	{
		#region Auto-Generated Members

		private int uniqueNameCounter;
		[AccessedThroughProperty("Button1")]
		private Button _Button1;
		private Container components;

		public Form2()
		{
			//This call is required by the Windows Form Designer.
			InitializeComponent();
		}

		//Form overrides dispose to clean up the component list.
		protected override void Dispose(bool disposing)
		{
			if (disposing) {
				if ((components != null)) {
					components.Dispose();
				}
			}
			base.Dispose(disposing);
		}

		internal virtual Button Button1 {
			get { return _Button1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_Button1 !=  null) {
				}
				_Button1 = value;
				if (_Button1 !=  null) {
				}
			}
		}

		#endregion
		[AccessedThroughProperty("Button2")]
		private Button _Button2;

		internal virtual Button Button2 {
			get { return _Button2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_Button2 !=  null) {
					// Detaching from the previous button keeps a replaced button from still
					// producing clones.
					_Button2.Click -= Button2_Click;
				}
				_Button2 = value;
				if (_Button2 !=  null) {
					_Button2.Click += Button2_Click;
				}
			}
		}

		#region Windows Form Designer generated code

		//Required by the Windows Form Designer
		//Do not modify it using the code editor.
		[DebuggerStepThrough()]
		private void InitializeComponent()
		{
			this.Button1 = new Button();
			this.Button2 = new Button();
			this.SuspendLayout();
			//
			//Button1
			//
			this.Button1.DialogResult = DialogResult.OK;
			this.Button1.Location = new Point(16, 8);
			this.Button1.Name = "Button1";
			this.Button1.Size = new Size(168, 72);
			this.Button1.TabIndex = 0;
			this.Button1.Text = "OK";
			//
			//Button2
			//
			this.Button2.Location = new Point(16, 88);
			this.Button2.Name = "Button2";
			this.Button2.Size = new Size(168, 72);
			this.Button2.TabIndex = 0;
			this.Button2.Text = "Create Clone";
			//
			//Form2
			//
			this.AutoScaleBaseSize = new Size(6, 15);
			this.ClientSize = new Size(292, 268);
			this.Controls.AddRange(new Control[] {
				this.Button2,
				this.Button1
			});
			this.Name = "Form2";
			this.Text = "Form2";
			this.ResumeLayout(false);
		}
		#endregion

		StaticLocalInitFlag uniqueNameCounterInit = new StaticLocalInitFlag();
		private string UniqueName()
		{
			// State 2 means setup is in progress; the finally block sets it to 1 even if setup
			// throws.
			if (uniqueNameCounterInit.State !=  1) {
				Monitor.Enter(uniqueNameCounterInit);
				try {
					if (uniqueNameCounterInit.State ==  0) {
						uniqueNameCounterInit.State = 2;
						// With two controls, the counter starts at 3, so the first name is
						// "Button4".
						uniqueNameCounter = checked(this.Controls.Count + 1);
					} else if (uniqueNameCounterInit.State ==  2) {
						throw new IncompleteInitialization();
					}
				} finally {
					uniqueNameCounterInit.State = 1;
					Monitor.Exit(uniqueNameCounterInit);
				}
			}
			uniqueNameCounter = checked(uniqueNameCounter + 1);
			return string.Format("Button{0}", uniqueNameCounter);
		}

		private void Button2_Click(System.Object sender, System.EventArgs e) {
			// Only Button2 has this handler attached, so clones never create further clones.
			CreateButton((Button) sender);
		}

		private void CreateButton(Button button) {
			Button clone = new Button();
			clone.Name = UniqueName();
			clone.Text = button.Text;
			clone.Size = button.Size;
			// Uses the control count before the add: with two controls, Top 88 and Height 72, the
			// first clone sits at 88 + 1 × 80 = 168, the next at 248.
			clone.Location = new Point(button.Left, button.Top + (this.Controls.Count - 1) * (button.Height + 8));
			this.Controls.Add(clone);
		}
	}
}
