/*
 * Reads a text file one line at a time, raising OnText for each line and keeping every line in an
 * in-memory list. Callers set FileName, either through the constructor or the Open overload. They
 * then call Open to create the reader, and then Load, which reads until end of file or disposal
 * while pumping Windows Forms messages between lines. Dispose sets a flag that Load checks before
 * each read, then closes the reader and drops the list.
 */
#pragma warning disable 1591

namespace Loader
{
    using System;
    using System.IO;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using Microsoft.VisualBasic.CompilerServices;

    public class LoaderClass : IDisposable
    {
        private LoaderClass.OnTextEventHandler OnTextEvent;

        public delegate void OnTextEventHandler(string Text);

        public virtual event OnTextEventHandler OnText
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.OnTextEvent = (OnTextEventHandler)System.Delegate.Combine(this.OnTextEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.OnTextEvent = (OnTextEventHandler)System.Delegate.Remove(this.OnTextEvent, value);
            }
        }

        private void DoText(string Text)
        {
            // Copying to a local means a handler removed between the null check and the call
            // cannot cause a call through null.
            var temp = this.OnTextEvent;
            if (temp != null)
                temp(Text);
        }

        private string FFileName;
        public string FileName
        {
            get
            {
                return this.FFileName;
            }
            set
            {
                this.FFileName = value;
            }
        }

        private TextReader FReader;
        public void Open()
        {
            // A reader can be opened only once: a second Open before Close throws
            // ApplicationException.
            if (this.FReader == null)
                this.FReader = File.OpenText(this.FFileName);
            else
            {
                throw new ApplicationException("file is already open");
            }
        }

        public void Open(string AFileName)
        {
            this.FileName = AFileName;
            this.Open();
        }

        public void Close()
        {
            // Does nothing when no reader is open, so Dispose can call it whether or not Open ran.
            if (this.FReader == null)
                return;
            this.FReader.Close();
            this.FReader = null;
        }
        private System.Collections.ArrayList FArrayList;
        private bool Add(string Text)
        {
            // ReadLine returns null at end of file, and the false returned here is what ends the
            // Load loop.
            if (Text == null)
                return false;
            this.DoText(Text);
            this.FArrayList.Add(Text);
            return true;
        }

        private bool FDisposed;
        private bool Reading()
        {
            // FDisposed is tested first, so ReadLine is never called after Dispose has closed the
            // reader and set it to null.
            if (this.FDisposed || !this.Add(this.FReader.ReadLine()))
                return false;
            else
                return true;
        }

        public void Load()
        {
            // DoEvents lets the window repaint and run menu or closing handlers between lines.
            // Such a handler can dispose this loader, and then the next Reading call returns
            // false.
            while (this.Reading())
                Application.DoEvents();
        }

        public LoaderClass()
        {
            this.FDisposed = false;
            this.FArrayList = new System.Collections.ArrayList();
        }

        public LoaderClass(string AFileName) : this()
        {
            {
                FileName = AFileName;
            }
        }

        public void Dispose()
        {
            if (this.FDisposed)
                return;
            // The flag is set before Close so that a Load loop pumping messages sees the disposal
            // on its next check.
            this.FDisposed = true;
            this.Close();
            this.FArrayList = null;
        }

        /// <summary>
        /// Returns only after the whole file is read. No handler can be attached beforehand, so the
        /// lines reach only the private list.
        /// </summary>
        public static LoaderClass Load(string AFileName)
        {
            LoaderClass loader = new LoaderClass(AFileName);
            {
                loader.Open();
                loader.Load();
                return loader;
            }
        }
    }
}
