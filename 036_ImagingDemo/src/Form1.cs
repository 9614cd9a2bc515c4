/*
 * Lists every file in an Images folder beside the working directory, loads the chosen one as a
 * bitmap and draws it near the form's top-left corner. Choosing an item in the combo box replaces
 * the shared bitmap field and invalidates the form, which leads to the paint handler drawing it.
 * The button turns that same bitmap in place and repaints. Paint and the button do nothing until a
 * file has loaded.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Threading;
using Microsoft.VisualBasic;
using System.Data.SqlClient;

namespace ImagingDemo
{
	public class Form1 : System.Windows.Forms.Form
	{

		#region  Windows Form Designer generated code 
        private System.Windows.Forms.ComboBox _ComboBox1;

        internal virtual System.Windows.Forms.ComboBox ComboBox1
        {
            get { return _ComboBox1; }
        }

        private System.Windows.Forms.Button _Button1;

        internal virtual System.Windows.Forms.Button Button1
        {
            get { return _Button1; }
        }
        [STAThread]
        public static void Main()
        {
            Application.Run(new Form1());
        }

        public Form1()
        {
            InitializeComponent();
            // Handlers are attached after InitializeComponent because the controls they hook into
            // exist only once it has run.
            Load += Form1_Load;
            Paint += Form1_Paint;
            _ComboBox1.SelectedIndexChanged += ComboBox1_SelectedIndexChanged;
            _Button1.Click += Button1_Click;
        }

        // Overridden to dispose declared nonstandard components 
        protected override void Dispose(bool disposing) { if (disposing) if ((components != null)) components.Dispose(); base.Dispose(disposing); }

        // Required by the Windows Form Designer
        private System.ComponentModel.Container components;

        // NOTE: The following procedure is required by the Windows Form Designer 
        // It can be modified using the Windows Form Designer.   
        // Do not modify it using the code editor. 
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            _ComboBox1 = new ComboBox();
            _Button1 = new Button();
            SuspendLayout();
            // 
            // ComboBox1
            // 
            _ComboBox1.DropDownWidth = 208;
            _ComboBox1.Location = new Point(408, 32);
            _ComboBox1.Name = "ComboBox1";
            _ComboBox1.Size = new Size(208, 24);
            _ComboBox1.TabIndex = 0;
            _ComboBox1.Text = "ComboBox1";
            // 
            // Button1
            // 
            _Button1.Location = new Point(408, 80);
            _Button1.Name = "Button1";
            _Button1.Size = new Size(208, 23);
            _Button1.TabIndex = 1;
            _Button1.Text = "Rotate/Flip";
            // 
            // Form1
            // 
            AutoScaleBaseSize = new Size(6, 15);
            ClientSize = new Size(640, 464);
            Controls.AddRange(new Control[] { _Button1, _ComboBox1 });
            Name = "Form1";
            Text = "Imaging Demo";
            ResumeLayout(false);

        }

        #endregion

        //Variable to hold Image so it doesn't get Reloaded
        private Bitmap AnImage;

        private void Form1_Paint(object sender, PaintEventArgs e)
        {
            //Shows you how to load an image from a file.
            //Also shows you how to rotate and flip the image 
            if (AnImage == null)
            {
                // Until a file loads, the field is null and the form stays blank.
                return;
            }
            e.Graphics.DrawImage(AnImage, 10, 10);
        }

        private void Form1_Load(object sender, System.EventArgs e)
        {
            ComboBox1.Text = null;
            FileInfo[] Files;
            // The path is relative to the working directory, so a program run from a bin folder
            // reads the Images folder beside it. The "*.*" pattern takes every file, not only
            // images.
            DirectoryInfo ImagesFolder = new DirectoryInfo(Environment.CurrentDirectory + "\\..\\Images\\");
            Files = ImagesFolder.GetFiles("*.*");
            foreach (var aFile in Files)
            {
                ComboBox1.Items.Add(aFile.FullName);
            }
        }
        private void ComboBox1_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            try
            {
                // The Bitmap constructor throws for a file it cannot open or decode; the catch
                // shows the message, and the field keeps whatever image it held before.
                AnImage = new Bitmap(ComboBox1.Text);
                Invalidate();
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.Message);
            }
        }

        private void Button1_Click(object sender, System.EventArgs e)
        {
            if (AnImage == null)
            {
                return;
            }
            // Rotate90FlipX is a reflection, so a second click restores the original orientation;
            // only the in-memory copy changes.
            AnImage.RotateFlip(RotateFlipType.Rotate90FlipX);
            Invalidate();

        }
    }
}
