/*
 * Declares a form with the same label, text box and button layout as AddOneForm, plus an entry
 * point. Main puts the thread in a single-threaded apartment, then runs a new AddOneForm instance,
 * whose own constructor builds its controls. InitializeComponent here creates the controls through
 * synchronized property setters, positions them and adds them to the form's Controls collection.
 */
namespace TypeAttributeDemo {
    
    
    public class AttributeAddOneForm : System.Windows.Forms.Form {
        
        [System.Runtime.CompilerServices.AccessedThroughPropertyAttribute("Button1")]
        private System.Windows.Forms.Button _Button1;
        
        [System.Runtime.CompilerServices.AccessedThroughPropertyAttribute("TextBox1")]
        private System.Windows.Forms.TextBox _TextBox1;
        
        [System.Runtime.CompilerServices.AccessedThroughPropertyAttribute("Label1")]
        private System.Windows.Forms.Label _Label1;
        
        private System.ComponentModel.IContainer components;
        
        [System.STAThreadAttribute()]
        public static void Main() {
            // Windows Forms needs a single-threaded apartment on the UI thread; this line sets it
            // explicitly, alongside the STAThread attribute.
            System.Threading.Thread.CurrentThread.ApartmentState = System.Threading.ApartmentState.STA;
            System.Windows.Forms.Application.Run(new AddOneForm());
        }
        
        internal virtual System.Windows.Forms.Button Button1 {
get {
                return this._Button1;
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
set {
                this._Button1 = value;
            }
        }
        
        internal virtual System.Windows.Forms.TextBox TextBox1 {
get {
                return this._TextBox1;
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
set {
                this._TextBox1 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label1 {
get {
                return this._Label1;
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
set {
                this._Label1 = value;
            }
        }
        
        /// <summary>
        /// Controls are laid out left to right: the label spans x 16 to 104, the text box 120 to
        /// 392 and the button 432 to 512, all inside a 584-wide client area.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent() {
            this.TextBox1 = new System.Windows.Forms.TextBox();
            this.Label1 = new System.Windows.Forms.Label();
            this.Button1 = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // TextBox1
            // 
            this.TextBox1.Location = new System.Drawing.Point(120, 48);
            this.TextBox1.Name = "TextBox1";
            this.TextBox1.Size = new System.Drawing.Size(272, 22);
            this.TextBox1.TabIndex = 1;
            this.TextBox1.Text = "TextBox1";
            // 
            // Label1
            // 
            this.Label1.Location = new System.Drawing.Point(16, 48);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(88, 23);
            this.Label1.TabIndex = 2;
            this.Label1.Text = "Total";
            // 
            // Button1
            // 
            this.Button1.Location = new System.Drawing.Point(432, 40);
            this.Button1.Name = "Button1";
            this.Button1.Size = new System.Drawing.Size(80, 32);
            this.Button1.TabIndex = 0;
            this.Button1.Text = "Add One";
            // 
            // Form1
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(6, 15);
            this.ClientSize = new System.Drawing.Size(584, 184);
            this.Controls.AddRange(new System.Windows.Forms.Control[] {
                        this.Label1,
                        this.TextBox1,
                        this.Button1});
            this.Name = "Form1";
            this.Text = "Class Attribute Demo and Threading Example";
            this.ResumeLayout(false);
        }
        
        private void Form1_Load(object sender, System.EventArgs e) {
        }
    }
}
