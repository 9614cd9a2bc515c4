using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

/// <summary>Answers the modal dialogs and message boxes that an action shows, so a test never waits for a click.</summary>
static class Dialogs
{
    /// <summary>
    /// Runs the action on this thread and closes each modal form it shows with the result that
    /// answer gives (OK by default); returns each dialog's text: a message box's message, else its caption.
    /// </summary>
    public static List<string> Answer(Action action, Func<Form, string, DialogResult> answer = null)
    {
        var shown = new List<string>();
        var handled = new HashSet<Form>();
        using (var timer = new Timer { Interval = 100 })
        {
            timer.Tick += (s, e) =>
            {
                foreach (var form in Application.OpenForms.Cast<Form>().Where(f => f.Modal && f.Visible && handled.Add(f)).ToArray())
                {
                    var text = form.GetType().GetField("msgbox_text", BindingFlags.Instance | BindingFlags.NonPublic)?.GetValue(form) as string ?? form.Text;
                    shown.Add(text);
                    form.DialogResult = answer == null ? DialogResult.OK : answer(form, text);
                }
            };
            timer.Start();
            action();
        }
        return shown;
    }
}
