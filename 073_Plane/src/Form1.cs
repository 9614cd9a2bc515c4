namespace Plane
{
    public class Form1 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Windows Forms needs a single-threaded apartment on the UI thread; clipboard,
        /// drag-and-drop and common dialogs depend on it.
        /// </summary>
        [System.STAThread]
        public static void Main()
        {
            System.Windows.Forms.Application.Run(new Form1());
        }
        public Form1()
        {
            // The handler only runs once the window paints, so subscribing before
            // InitializeComponent is harmless here.
            Paint += new System.Windows.Forms.PaintEventHandler(Form1_Paint);
            InitializeComponent();
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            // The designer code adds no components, so this stays null unless components are added
            // later.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough]
        private void InitializeComponent()
        {
            this.AutoScaleBaseSize = new System.Drawing.Size(19, 46);
            this.ClientSize = new System.Drawing.Size(632, 480);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 24F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Name = "Form1";
            this.Text = "Form1";

        }

        #endregion

        /// <summary>
        /// Runs on every repaint, so both planes are rebuilt and the debug line is written again
        /// each time the window is invalidated.
        /// </summary>
        void Form1_Paint(object sender, System.Windows.Forms.PaintEventArgs e)
        {
            Plane.InterfacePlane.SingleEngineLand IP = new Plane.InterfacePlane.SingleEngineLand();
            IP.TailNumber = "N0000X";
            e.Graphics.DrawString(IP.TailNumber, Font, System.Drawing.Brushes.White, 10, 10);
            Plane.ClassPlane.SingleEngineLand CP = new Plane.ClassPlane.SingleEngineLand();
            CP.TailNumber = "N0000X";
            e.Graphics.DrawString(CP.TailNumber, Font, System.Drawing.Brushes.Violet, 250, 250);
            // CP's static type is SingleEngineLand, so the hiding method runs: the tail number,
            // then the class name. Through a Plane reference only the base output would appear.
            CP.WriteTailNumber();
        }
    }
}
