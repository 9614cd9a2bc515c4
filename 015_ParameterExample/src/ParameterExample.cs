/*
 * A Windows Forms window that shows how arguments are passed. It has one text box and four
 * buttons. Main runs the form, and the constructor builds the controls. Each button is assigned
 * through a property whose setter attaches that button's Click handler. The handlers then use the
 * text box or button text as their data: adding one through a by-reference parameter, passing a
 * class and a struct, and calling methods that have default parameter values.
 */
namespace ParameterExample
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    public class Form1 : Form
    {
        /// <summary>
        /// Each button's backing field is only set through its property, so assigning the property
        /// is what connects the button to its handler.
        /// </summary>
        [AccessedThroughProperty("Button3")]
        private Button _Button3;
        [AccessedThroughProperty("Button4")]
        private Button _Button4;
        [AccessedThroughProperty("Button2")]
        private Button _Button2;
        [AccessedThroughProperty("TextBox1")]
        private TextBox _TextBox1;
        [AccessedThroughProperty("Button1")]
        private Button _Button1;
        private Container components;

        internal virtual TextBox TextBox1
        {
            get
            {
                return this._TextBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox1 = value;
            }
        }

        internal virtual Button Button3
        {
            get
            {
                return this._Button3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegates compare equal by target and method, so this new instance can remove
                // the handler on the old button. That stops a replaced button from still firing,
                // and it keeps a reassigned button from being subscribed twice.
                EventHandler handler = new EventHandler(this.Button3_Click);
                if (this._Button3 != null)
                {
                    this._Button3.Click -= handler;
                }

                this._Button3 = value;
                if (this._Button3 != null)
                {
                    this._Button3.Click += handler;
                }
            }
        }

        internal virtual Button Button2
        {
            get
            {
                return this._Button2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.Button2_Click);
                if (this._Button2 != null)
                {
                    this._Button2.Click -= handler;
                }

                this._Button2 = value;
                if (this._Button2 != null)
                {
                    this._Button2.Click += handler;
                }
            }
        }

        internal virtual Button Button4
        {
            get
            {
                return this._Button4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.Button4_Click);
                if (this._Button4 != null)
                {
                    this._Button4.Click -= handler;
                }

                this._Button4 = value;
                if (this._Button4 != null)
                {
                    this._Button4.Click += handler;
                }
            }
        }

        internal virtual Button Button1
        {
            get
            {
                return this._Button1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.Button1_Click);
                if (this._Button1 != null)
                {
                    this._Button1.Click -= handler;
                }

                this._Button1 = value;
                if (this._Button1 != null)
                {
                    this._Button1.Click += handler;
                }
            }
        }

        /// <summary>
        /// Windows Forms needs a single-threaded apartment on the UI thread for clipboard,
        /// drag-and-drop and common dialogs.
        /// </summary>
        [STAThread]
        public static void Main()
        {
            Application.Run(new Form1());
        }

        public Form1()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// The components container is only released when disposing is true. The base call always
        /// runs, so the form's own handle and child controls are still cleaned up.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (this.components != null)
                {
                    this.components.Dispose();
                }
            }

            base.Dispose(disposing);
        }

        /// <summary>
        /// Every control is created through its property before layout is suspended, so the button
        /// click handlers are already attached. The layout changes are applied together at
        /// ResumeLayout.
        /// </summary>
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.Button1 = new Button();
            this.Button2 = new Button();
            this.TextBox1 = new TextBox();
            this.Button3 = new Button();
            this.Button4 = new Button();
            this.SuspendLayout();
            this.Button1.Location = new Point(0xc8, 40);
            this.Button1.Name = "Button1";
            this.Button1.TabIndex = 0;
            this.Button1.Text = "Increment";
            this.Button2.Location = new Point(0xc8, 0x55);
            this.Button2.Name = "Button2";
            this.Button2.TabIndex = 2;
            this.Button2.Text = "Modify";
            this.TextBox1.Location = new Point(0x10, 40);
            this.TextBox1.Name = "TextBox1";
            this.TextBox1.Size = new Size(160, 0x16);
            this.TextBox1.TabIndex = 1;
            this.TextBox1.Text = "TextBox1";
            this.Button3.Location = new Point(0xc8, 130);
            this.Button3.Name = "Button3";
            this.Button3.TabIndex = 3;
            this.Button3.Text = "Optional";
            this.Button4.Location = new Point(0xc8, 0xaf);
            this.Button4.Name = "Button4";
            this.Button4.TabIndex = 4;
            this.Button4.Text = "By Name";
            this.AutoScaleBaseSize = new Size(6, 15);
            this.ClientSize = new Size(0x124, 0x10c);
            this.Controls.AddRange(new Control[] { this.Button4, this.Button3, this.Button2, this.TextBox1, this.Button1 });
            this.Name = "Form1";
            this.Text = "Form1";
            this.ResumeLayout(false);
        }

        /// <summary>
        /// The caller's variable itself is changed. With Value = long.MaxValue and Inc = 1, the
        /// checked block throws OverflowException, and the variable keeps its old value.
        /// </summary>
        private void Increment(ref long Value, long Inc = 1L)
        {
            checked
            {
                Value += Inc;
            }
        }

        /// <summary>
        /// Data is a struct, so Arg is a copy. The assignment never reaches the caller's variable.
        /// </summary>
        private void ModifyData(Data Arg)
        {
            Arg.Str = "Modified";
        }

        /// <summary>
        /// ClassData is a class, so Arg refers to the caller's object, and the caller sees the new
        /// Str.
        /// </summary>
        private void ModifyClass(ClassData Arg)
        {
            Arg.Str = "Modified";
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            // If the text is "41", the box shows "42" afterwards. Text that is not a number, such
            // as the initial "TextBox1", makes the conversion throw before Increment runs.
            long Value = Conversions.ToLong(this.TextBox1.Text);
            this.Increment(ref Value, 1L);
            this.TextBox1.Text = Conversions.ToString(Value);
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            ClassData arg = new ClassData {
                Str = this.Button2.Text
            };
            this.ModifyClass(arg);
            // The button now reads "Modified", because the object was changed through its
            // reference.
            this.Button2.Text = arg.Str;
            Data data = new Data {
                Str = this.TextBox1.Text
            };
            this.ModifyData(data);
            // The text box keeps its earlier text, because only the struct copy inside ModifyData
            // was changed.
            this.TextBox1.Text = data.Str;
        }

        private void HasOptionalParam(string Str = "Hello World!")
        {
            Interaction.MsgBox(Str, MsgBoxStyle.OkOnly, null);
        }

        private void Button3_Click(object sender, EventArgs e)
        {
            // The first call passes the default value explicitly, so the two message boxes show
            // "Hello World!" and then "New Value".
            this.HasOptionalParam("Hello World!");
            this.HasOptionalParam("New Value");
        }

        /// <summary>
        /// The defaults are 5, "String Data" and a DateTime of zero ticks. Debug.WriteLine calls
        /// only produce output in builds where DEBUG is defined.
        /// </summary>
        public void TakesSeveralParams([Optional, DefaultParameterValue(5)] int Val, [Optional, DefaultParameterValue("String Data")] string Str, [Optional, DateTimeConstant(0L)] DateTime ADate)
        {
            Debug.WriteLine(Val);
            Debug.WriteLine(Str);
            Debug.WriteLine(ADate);
        }

        public void NamedArguments(int I, string S)
        {
            // Both values appear in one information box, for example "S=abc and I=3".
            Interaction.MsgBox($"S={S} and I={I}", MsgBoxStyle.Information, "Named Arguments");
        }

        private void Button4_Click(object sender, EventArgs e)
        {
            // Each call passes all three arguments. The first call gives exactly the declared
            // defaults, and the others differ from the defaults in one or two positions.
            this.TakesSeveralParams(5, "String Data", new DateTime(0L));
            this.TakesSeveralParams(10, "String Data", DateAndTime.Today);
            this.TakesSeveralParams(5, "Text", new DateTime(0L));
            this.TakesSeveralParams(-3, "String Data", DateAndTime.Now);
            this.TakesSeveralParams(5, "Some More Text", DateAndTime.Today);
        }
    }
}

namespace ParameterExample
{
    /// <summary>
    /// The reference-type counterpart of Data. ModifyClass changes it in place.
    /// </summary>
    public class ClassData
    {
        // Methods
        public ClassData()
        {
        }

        // Fields
        public string Str;
    }
}

namespace ParameterExample
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;

    /// <summary>
    /// Proc shows a fixed message box and then returns null.
    /// </summary>
    [StandardModule]
    internal sealed class Module1
    {
        // Methods
        public static object Proc()
        {
            Interaction.MsgBox("Module1.Proc called", MsgBoxStyle.OkOnly, null);
            return null;
        }
    }

    /// <summary>
    /// The value-type counterpart of ClassData. It is copied when passed, so ModifyData cannot
    /// change the caller's instance.
    /// </summary>
    public struct Data
    {
        // Fields
        public string Str;
    }
}
