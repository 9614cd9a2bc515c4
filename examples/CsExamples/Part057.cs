using System;
using System.Windows.Forms;

/// <summary>
/// 057 ApplicationEvents: a form holding the component, which passes Application's Idle,
/// ThreadException, ThreadExit and ApplicationExit on to the form's handlers.
/// </summary>
public static class Part057
{
    public static void Run()
    {
        var form = new Form { Text = "ApplicationEvents", Width = 420, Height = 300 };
        var log = new ListBox { Dock = DockStyle.Fill };
        var raise = new Button { Dock = DockStyle.Bottom, Text = "Throw an exception" };
        raise.Click += (s, e) => throw new InvalidOperationException("thrown by the button");
        form.Controls.Add(log);
        form.Controls.Add(raise);

        var events = new ApplicationEvents.ApplicationEvents();
        var idle = 0;
        // Only the first Idle is shown: changing the window raises Idle again under Mono.
        events.Idle += (s, e) => { if (idle++ == 0) log.Items.Add("Idle reached the handler"); };
        events.ThreadException += (s, e) => log.Items.Add("ThreadException: " + e.Exception.Message);
        events.ThreadExit += (s, e) => Console.WriteLine("ThreadExit");
        events.ApplicationExit += (s, e) => Console.WriteLine("ApplicationExit");
        log.Items.Add("Click the button; the thrown exception shows here.");

        Application.Run(form);
    }
}
