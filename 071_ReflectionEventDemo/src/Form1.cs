#pragma warning disable 1591

namespace ReflectionEventDemo
{
    using System;
    [System.Diagnostics.DebuggerStepThrough()]
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class Form1 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Label _Label1;
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Designer-style wrapper around _Label1; the setter is where event handlers would be
        /// detached from the old label and attached to the new one, hence the two null checks.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label1
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label1;
            }
            // Synchronized locks the instance, so concurrent assignments to Label1 cannot
            // interleave between the old-label and new-label checks.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_Label1 != null)
                {
                }

                _Label1 = value;
                if (_Label1 != null)
                {
                }
            }
        }

        public static void Main()
        {
            System.Windows.Forms.Application.Run(new Form1());
        }

        public Form1()
        {
            // This call is required by the Windows Form Designer.
            base.Load += new EventHandler(Form1_Load);
            InitializeComponent();
        }

        //Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // Managed components are released only on an explicit Dispose; the finalizer path
            // skips them.
            if (disposing)
                if (components != null)
                    components.Dispose();
            base.Dispose(disposing);
        }

        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            Label1 = new System.Windows.Forms.Label();
            SuspendLayout();
            // 
            // Label1
            // 
            Label1.Location = new System.Drawing.Point(24, 72);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(328, 24);
            Label1.TabIndex = 0;
            Label1.Text = "This form created by ReflectionDemo. Click form!";
            // 
            // Form1
            // 
            AutoScaleBaseSize = new System.Drawing.Size(6, 15);
            ClientSize = new System.Drawing.Size(392, 376);
            Controls.AddRange(new System.Windows.Forms.Control[] { Label1 });
            Name = "Form1";
            Text = "Reflection and Event Demo";
            ResumeLayout(false);

        }

        #region " SecurityTest "

        //A simple test method to see if Runtime Security is allowing event handling
        protected void SecurityTest()
        {
            // Shows a modal box; reaching this line means the call got through the runtime's
            // event-handling permission check.
            Microsoft.VisualBasic.Interaction.MsgBox("Must have security permissions!");
        }
        #endregion

        private void Form1_Load(object sender, EventArgs e)
        {
        }
    }

}
#pragma warning restore 1591
