/*
 * Sorts the lines of each text file named on the command line and writes each result to a new file
 * in the parent of the working directory. Start reads the command text, and Help decides whether
 * to print usage, which happens when the text is empty or holds a help switch. Otherwise Main
 * splits the arguments on commas and passes each existing file path to Sorter.Sort. For each file,
 * Sorter runs Read, TimedSort and Write in that order over its own list of lines, ordering them
 * with StringComparer. A FileSystemWatcher on the output folder echoes created files to the
 * console.
 */
using System;
using System.Collections;
using System.Diagnostics;
using System.IO;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
// The entry point: class Main can't hold a method named Main, so the program starts Main.Start here.
FileSort.Main.Start();
namespace FileSort
{
    public class Main
    {
        private static bool ValidCommandLine(string CommandLine)
        {
            return Sorter.Valid(CommandLine);
        }
        private static IEnumerator GetEnumerator(string CommandLine)
        {
            // Splits the process's arguments on commas, ignoring the passed argument, so a quoted
            // path that holds spaces stays whole. Doubled separators yield empty entries, which
            // fail the File.Exists check and are skipped.
            string[] Args = Environment.GetCommandLineArgs();
            // For "app a.txt,b.txt c.txt", the arguments "a.txt,b.txt" and "c.txt" are joined into
            // "a.txt,b.txt,c.txt" and split into three entries; starting the join at index 1
            // leaves out the program path in index 0.
            return string.Join(",", Args, 1, Args.Length - 1).Split(',').GetEnumerator();
        }
        private static void ProcessEach(string CommandLine)
        {
            ProcessEach(GetEnumerator(CommandLine));
        }
        private static void ProcessEach(IEnumerator Enumerator)
        {
            while (Enumerator.MoveNext())
            {
                // Entries that name no existing file are passed over with no message.
                if (ValidCommandLine(StringType.FromObject(Enumerator.Current)))
                {
                    Sorter.Sort(StringType.FromObject(Enumerator.Current));
                }
            }
        }
        public static void Process(string CommandLine)
        {
            // A help switch anywhere in the text means usage is shown and no file is sorted, even
            // if files are also named.
            if (Help.WantsHelp(CommandLine))
            {
                Help.Show();
            }
            else
            {
                ProcessEach(CommandLine);
            }
        }
        [STAThread]
        public static void Start()
        {
            // Interaction.Command gives the arguments without the program name; here it only
            // drives the help check, because ProcessEach reads the arguments again itself.
            Process(Interaction.Command());
        }
    }
    public partial class Sorter
    {
        private string FFileName;
        public string FileName
        {
            get
            {
                return FFileName;
            }
            set
            {
                FFileName = value;
            }
        }
        /// <summary>
        /// Holds the lines in read order until Sort reorders them in place; Write emits them in
        /// their current order.
        /// </summary>
        private ArrayList FData = new ArrayList();
        private FileSystemWatcher Watcher;
        private void OnCreated(object sender, FileSystemEventArgs e)
        {
            Console.WriteLine("Created: " + e.FullPath);
        }
        private void AddWatcher()
        {
            // Watches the folder Write puts the sorted file in.
            Watcher = new FileSystemWatcher(Path.GetFullPath(".."));
            Watcher.Created += OnCreated;
            Watcher.EnableRaisingEvents = true;
        }
        public Sorter(string AFileName)
        {
            FFileName = AFileName;
            // The watcher starts when the Sorter is built, before Read, so it is running when
            // Write creates the output file.
            AddWatcher();
        }
        public void Read()
        {
            TextReader Reader = File.OpenText(FFileName);
            try
            {
                // Peek returns -1 at the end of the stream, so an empty file leaves FData empty
                // and Write then produces an empty file.
                while (Reader.Peek() != -1)
                    FData.Add(Reader.ReadLine());
            }
            finally
            {
                Reader.Close();
            }
        }
        private void WriteElapsedTime(double Elapsed)
        {
            Debug.WriteLine(string.Format("Elapsed milliseconds: {0} ", Elapsed));
        }
        public void TimedSort()
        {
            double Start = DateAndTime.Timer;
            Sort();
            // The elapsed time goes only to debug listeners, not to the console.
            WriteElapsedTime(DateAndTime.Timer - Start);
        }
        public void Sort()
        {
            // Sorts in place, ordering the lines by StringComparer's culture-sensitive
            // string.Compare.
            FData.Sort(new StringComparer());
        }
        private string TempFileName()
        {
            // Path.GetTempFileName creates an empty file in the system temp folder and returns its
            // path; only its file name is reused here, placing the output in the parent folder and
            // leaving the input file untouched.
            return (@"..\" + Path.GetFileName(Path.GetTempFileName()));
        }
        public void Write()
        {
            TextWriter Writer = File.CreateText(TempFileName());
            IEnumerator en;
            en = FData.GetEnumerator();
            try
            {
                while (en.MoveNext())
                    Writer.WriteLine(en.Current);
            }
            finally
            {
                Writer.Close();
            }
        }
        public static void Sort(string FileName)
        {
            new Sorter(FileName).Run();
        }
        private void Run()
        {
            // Read must run first, since Sort and Write work only on what FData holds.
            Read();
            TimedSort();
            Write();
        }
        public static bool Valid(string CommandLine)
        {
            return File.Exists(CommandLine);
        }
    }
    public class Help
    {
        private static bool ContainsHelpSwitch(string CommandLine)
        {
            // The switches are matched as substrings anywhere in the text, with the -H forms
            // matched case-insensitively; an empty command line counts as a help request.
            return (CommandLine.IndexOf("-?") > -1 | CommandLine.ToUpper().IndexOf("-H") > -1 | CommandLine.ToUpper().IndexOf("-HELP") > -1 | StringType.StrCmp(CommandLine, "", false) == 0);
        }
        public static bool WantsHelp(string CommandLine)
        {
            return ContainsHelpSwitch(CommandLine);
        }
        public static string Usage()
        {
            return ("Usage: filesort filename.txt | [-h,-?-help] \r\nSorts lines of text in file\r\n" + "-h|-?-help - Displays the help message\r\n");
        }
        public static void Show()
        {
            Console.WriteLine(Usage());
        }
    }
    /// <summary>
    /// Supplies the ordering for Sorter.Sort; each element is turned into text with ToString before
    /// the comparison.
    /// </summary>
    public class StringComparer : IComparer
    {
        public int Compare(object x, object y)
        {
            // Compares the whole strings.
            return string.Compare(x.ToString(), y.ToString());
        }
    }
}
