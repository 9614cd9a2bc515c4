/*
 * Writes the program's command-line text as one Application event log entry under its own source,
 * registering that source first when absent and deleting it after writing.
 */
using System;
using System.Diagnostics;
using Microsoft.VisualBasic;

namespace WriteToEventLog {
    [Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute]
    internal sealed class Module1 {
        const string EventSourceName = "WriteToEventLog";
    
        [STAThread]
        public static void Main() {
            CheckEventSource();
            EventLog eventLog = new EventLog();
            try {
                eventLog.Source = EventSourceName;
                // Interaction.Command returns the arguments as one string, which becomes the entry
                // text.
                eventLog.WriteEntry(Interaction.Command());
            } finally {
                // Closing in finally releases the log even when WriteEntry throws.
                eventLog.Close();
            }
            DeleteEventSource();
        }

        private static bool SourceExists() {
            return EventLog.SourceExists(EventSourceName);
        }
    
        private static void CreateEventSource() {
            EventLog.CreateEventSource(EventSourceName, "Application");
        }
    
        private static void CheckEventSource() {
            if (! SourceExists()) CreateEventSource();
        }

        private static void DeleteEventSource() {
            if (SourceExists()) EventLog.DeleteEventSource(EventSourceName);
        }
    }
}
