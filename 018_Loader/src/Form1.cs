/*
 * A Windows Forms window whose File > Open item reads a text file line by line and shows each
 * line, numbered, at the top of a multiline text box. A click creates a LoaderClass for a fixed
 * relative path, subscribes OnText to its per-line event, and then calls Open before Load. Load
 * pumps window messages between lines, so the menus and the Closing handler can run in the middle
 * of a read. Closing disposes the loader, and that ends the read loop. The line counter is zeroed
 * once, on the first line received, and keeps counting across later opens.
 */
#pragma warning disable 1591

namespace Loader
{
    using System;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Threading;
    using System.Windows.Forms;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;

    public class Form1 : Form
    {
        /// <summary>
        /// Each backing field is reached through the property of the same name below, whose setter
        /// moves the Click handler, where there is one, from the old item to the new one.
        /// </summary>
        [AccessedThroughProperty("TextBox1")]
        private TextBox _TextBox1;
        [AccessedThroughProperty("MainMenu1")]
        private MainMenu _MainMenu1;
        [AccessedThroughProperty("MenuItem4")]
        private MenuItem _MenuItem4;
        [AccessedThroughProperty("MenuItem3")]
        private MenuItem _MenuItem3;
        [AccessedThroughProperty("MenuItem2")]
        private MenuItem _MenuItem2;
        [AccessedThroughProperty("MenuItem1")]
        private MenuItem _MenuItem1;
        private System.ComponentModel.Container components;
        /// <summary>
        /// The loader from the latest Open click. It is null until then, and Form1_Closing checks
        /// it.
        /// </summary>
        private LoaderClass FLoader;
        private long lineCount;
        /// <summary>
        /// Guards the one-time zeroing of lineCount in OnText: state 0 means not yet done, 2 means
        /// in progress, 1 means done.
        /// </summary>
        private Microsoft.VisualBasic.CompilerServices.StaticLocalInitFlag lineCountInit;

        public Form1()
        {
            // Closing is wired here rather than through a property setter, so the loader is
            // disposed whenever the window closes.
            Closing += this.Form1_Closing;
            lineCountInit = new Microsoft.VisualBasic.CompilerServices.StaticLocalInitFlag();
            InitializeComponent();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (components != null)
                    components.Dispose();
            }
            base.Dispose(disposing);
        }

        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.MainMenu1 = new System.Windows.Forms.MainMenu();
            this.MenuItem1 = new System.Windows.Forms.MenuItem();
            this.MenuItem2 = new System.Windows.Forms.MenuItem();
            this.TextBox1 = new System.Windows.Forms.TextBox();
            this.MenuItem3 = new System.Windows.Forms.MenuItem();
            this.MenuItem4 = new System.Windows.Forms.MenuItem();
            this.SuspendLayout();
            this.MainMenu1.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] { this.MenuItem1 });
            this.MenuItem1.Index = 0;
            this.MenuItem1.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] { this.MenuItem2, this.MenuItem3, this.MenuItem4 });
            this.MenuItem1.Text = "&File";
            this.MenuItem2.Index = 0;
            this.MenuItem2.Text = "&Open";
            this.TextBox1.Multiline = true;
            this.TextBox1.Name = "TextBox1";
            this.TextBox1.Size = new System.Drawing.Size(432, 408);
            this.TextBox1.TabIndex = 0;
            this.TextBox1.Text = "";
            this.TextBox1.WordWrap = false;
            this.MenuItem3.Index = 1;
            this.MenuItem3.Text = "-";
            this.MenuItem4.Index = 2;
            this.MenuItem4.Text = "E&xit";
            this.AutoScaleBaseSize = new System.Drawing.Size(6, 15);
            this.ClientSize = new System.Drawing.Size(432, 408);
            this.Controls.AddRange(new System.Windows.Forms.Control[] { this.TextBox1 });
            this.Menu = this.MainMenu1;
            this.Name = "Form1";
            this.Text = "Loader";
            this.ResumeLayout(false);
        }

        internal virtual MenuItem MenuItem1
        {
            get => _MenuItem1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_MenuItem1 != null)
                {
                }

                _MenuItem1 = value;
                if (_MenuItem1 != null)
                {
                }
            }
        }

        internal virtual MenuItem MenuItem2
        {
            get => _MenuItem2;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaching from the previous item first means a replaced item stops firing
                // MenuItem2_Click.
                if (_MenuItem2 != null)
                    _MenuItem2.Click -= this.MenuItem2_Click;
                _MenuItem2 = value;
                if (_MenuItem2 != null)
                    _MenuItem2.Click += this.MenuItem2_Click;
            }
        }

        internal virtual MenuItem MenuItem3
        {
            get => _MenuItem3;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_MenuItem3 != null)
                {
                }

                _MenuItem3 = value;
                if (_MenuItem3 != null)
                {
                }
            }
        }

        internal virtual MenuItem MenuItem4
        {
            get => _MenuItem4;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_MenuItem4 != null)
                    _MenuItem4.Click -= this.MenuItem4_Click;
                _MenuItem4 = value;
                if (_MenuItem4 != null)
                    _MenuItem4.Click += this.MenuItem4_Click;
            }
        }

        internal virtual MainMenu MainMenu1
        {
            get => _MainMenu1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_MainMenu1 != null)
                {
                }

                _MainMenu1 = value;
                if (_MainMenu1 != null)
                {
                }
            }
        }

        internal virtual TextBox TextBox1
        {
            get => _TextBox1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_TextBox1 != null)
                {
                }

                _TextBox1 = value;
                if (_TextBox1 != null)
                {
                }
            }
        }

        [STAThread()]
        public static void Main()
        {
            // Windows Forms needs a single-threaded apartment on the UI thread, hence the
            // STAThread attribute on this entry point.
            Application.Run(new Form1());
        }

        private void MenuItem2_Click(object sender, EventArgs e)
        {
            // The path is resolved against the process working directory, so the file read depends
            // on where the program is started. Each click builds a fresh loader.
            FLoader = new LoaderClass("..\\E1101912");
            FLoader.OnText += OnText;
            // Open must come before Load, because Load reads through the reader that Open creates.
            // A missing file makes this call throw out of the click handler.
            FLoader.Open();
            // Returns only at end of file or after disposal. Meanwhile messages are pumped, so
            // this handler stays on the stack while the user works with the window.
            FLoader.Load();
        }

        private void OnText(string Text)
        {
            // Once the state is 1 the lock is skipped entirely, so only the first call pays for
            // it.
            if (this.lineCountInit.State != 1)
            {
                Monitor.Enter(this.lineCountInit);
                try
                {
                    if (this.lineCountInit.State == 0)
                    {
                        this.lineCountInit.State = 2;
                        this.lineCount = 0L;
                    }
                    else if (this.lineCountInit.State == 2)
                    {
                        // Monitor is reentrant, so state 2 can only be seen here when the same
                        // thread re-enters while the counter is being set up.
                        throw new IncompleteInitialization();
                    }
                }
                finally
                {
                    // Marked done even when the exception is thrown, so later calls skip the
                    // block.
                    this.lineCountInit.State = 1;
                    Monitor.Exit(this.lineCountInit);
                }
            }

            // The checked context makes counter overflow throw OverflowException instead of
            // wrapping.
            checked { this.lineCount++; }
            // Prepending puts the newest line first: after lines "a" and "b" the box reads "2: b",
            // then "1: a". The whole string is rebuilt on every call.
            TextBox1.Text = $"{this.lineCount}: {Text}\r\n{TextBox1.Text}";
        }

        private void MenuItem4_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void Form1_Closing(object sender, CancelEventArgs e)
        {
            // Disposing sets the flag that makes a running Load loop stop before its next line.
            if (FLoader != null)
            {
                FLoader.Dispose();
            }
        }
    }
}
