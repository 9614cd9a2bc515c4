/*
 * Checks that the ApplicationEvents component relays Application's Idle, ThreadException,
 * ThreadExit and ApplicationExit to its handlers in firing order while a form runs on its own STA
 * thread. It also checks that after Dispose a raised Idle no longer reaches them.
 */
using System;
using System.Collections.Generic;
using System.Threading;
using System.Windows.Forms;
using Xunit;

/// <summary>057 ApplicationEvents: the component passes Application's events on to its own handlers.</summary>
public class ApplicationEventsTests
{
    [Fact]
    public void PassesOnApplicationsEventsOfAFormsThread()
    {
        var seen = new List<string>();
        var events = new ApplicationEvents.ApplicationEvents();
        // Dispose runs even when an assertion fails, so the component lets go of Application's
        // static events.
        try
        {
            var thread = new Thread(() =>
            {
                var form = new Form();
                events.Idle += (s, e) =>
                {
                    // Idle fires repeatedly, so this guard raises the exception and closes the
                    // form only once.
                    if (seen.Contains("Idle")) return;
                    seen.Add("Idle");
                    // Raised on the form's thread, so ThreadException is recorded before the close
                    // ends the loop.
                    Application.OnThreadException(new Exception("thrown"));
                    form.Close();
                };
                events.ThreadException += (s, e) => seen.Add("ThreadException " + e.Exception.Message);
                events.ThreadExit += (s, e) => seen.Add("ThreadExit");
                events.ApplicationExit += (s, e) => seen.Add("ApplicationExit");
                Application.Run(form);
            });
            thread.SetApartmentState(ApartmentState.STA);
            thread.Start();
            // Join gives up after 20 seconds, so a form that never closes fails the test.
            Assert.True(thread.Join(20000), "the form did not close");
            Assert.Equal(new[] { "Idle", "ThreadException thrown", "ThreadExit", "ApplicationExit" }, seen);
        }
        finally
        {
            events.Dispose();
        }
    }

    [Fact]
    public void LetsGoOfApplicationsEventsWhenDisposed()
    {
        var events = new ApplicationEvents.ApplicationEvents();
        var idles = 0;
        events.Idle += (s, e) => idles++;
        events.Dispose();
        // Raises Idle without a message loop, so any still attached handler would count it.
        Application.RaiseIdle(EventArgs.Empty);
        Assert.Equal(0, idles);
    }
}
