using Microsoft.VisualBasic;
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Threading;
using System.Windows.Forms;
namespace ApplicationEvents
{
    /// <summary>
    /// Double-clicking the component in the designer creates a handler for Idle.
    /// </summary>
    [DefaultEvent("Idle")]
    public class ApplicationEvents : Component
    {

        private EventHandler ApplicationExitEvent;
        private EventHandler ThreadExitEvent;
        private ThreadExceptionEventHandler ThreadExceptionEvent;
        private EventHandler IdleEvent;

        //Raised by the DoApplicationExit() procedure
        public virtual event EventHandler ApplicationExit
        {
            // Synchronized locks on this instance, so concurrent add and remove calls cannot
            // overwrite each other's change to the delegate field. The same holds for the other
            // accessors.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                ApplicationExitEvent = (EventHandler)System.Delegate.Combine(ApplicationExitEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                // Removing a handler that was never added leaves the field unchanged; removing the
                // last one sets it to null, which the Do procedures check for.
                ApplicationExitEvent = (EventHandler)System.Delegate.Remove(ApplicationExitEvent, value);
            }
        }
        //Raised by the DoIdle() procedure
        public virtual event EventHandler Idle
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                IdleEvent = (EventHandler)System.Delegate.Combine(IdleEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                IdleEvent = (EventHandler)System.Delegate.Remove(IdleEvent, value);
            }
        }
        //Raised by the DoThreadException() procedure
        public virtual event ThreadExceptionEventHandler ThreadException
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                ThreadExceptionEvent = (ThreadExceptionEventHandler)System.Delegate.Combine(ThreadExceptionEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                ThreadExceptionEvent = (ThreadExceptionEventHandler)System.Delegate.Remove(ThreadExceptionEvent, value);
            }
        }
        //Raised by the DoThreadExit() procedure
        public virtual event EventHandler ThreadExit
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                ThreadExitEvent = (EventHandler)System.Delegate.Combine(ThreadExitEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                ThreadExitEvent = (EventHandler)System.Delegate.Remove(ThreadExitEvent, value);
            }
        }

        /// <summary>
        /// Each instance attaches its own handlers to the static Application events, so two
        /// components on a form both raise their events for one notification. Attaching to
        /// Application.ThreadException makes Windows Forms pass unhandled UI-thread exceptions to
        /// DoThreadException, which shows the standard error dialog when ThreadException has no
        /// handlers.
        /// </summary>
        public ApplicationEvents()
        {

            //Handles the Application.ApplicationExit event
            //When raised, it calls the DoApplicationExit() procedure
            Application.ApplicationExit += DoApplicationExit;

            //Handles the Application.Idle event
            //When raised, it calls the DoIdle() procedure
            Application.Idle += DoIdle;

            //Handles the Application.ThreadException event
            //When raised, it calls the DoThreadException() procedure
            Application.ThreadException += DoThreadException;

            //Handles the Application.ThreadExit event
            //When raised, it calls the DoThreadExit() procedure
            Application.ThreadExit += DoThreadExit;

        }

        //Declares the procedure used to raise the ApplicationExit event
        //Raises the e.ApplicationExit event, passing the sender and the arguments
        private void DoApplicationExit(object sender, EventArgs e)
        {
            // Handlers receive the sender passed by Application, not this component.
            if (ApplicationExitEvent != null)
                ApplicationExitEvent(sender, e);
        }

        //Declares the procedure used to raise the Idle event
        //Raises the e.Idle event, passing the sender and the arguments
        private void DoIdle(object sender, EventArgs e)
        {
            if (IdleEvent != null)
                IdleEvent(sender, e);
        }

        //Declares the procedure used to raise the ThreadException event
        //Raises the e.ThreadException event, passing the sender and the arguments
        private void DoThreadException(object sender, ThreadExceptionEventArgs e)
        {
            if (ThreadExceptionEvent != null)
                ThreadExceptionEvent(sender, e);
            else
            {
                using (ThreadExceptionDialog dialog = new ThreadExceptionDialog(e.Exception))
                {
                    if (dialog.ShowDialog() == DialogResult.Abort)
                        Application.Exit();
                }
            }
        }

        //Declares the procedure used to raise the ThreadExit event
        //Raises the e.ThreadExit event, passing the sender and the arguments
        public void DoThreadExit(object sender, EventArgs e)
        {
            if (ThreadExitEvent != null)
                ThreadExitEvent(sender, e);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                Application.ApplicationExit -= DoApplicationExit;
                Application.Idle -= DoIdle;
                Application.ThreadException -= DoThreadException;
                Application.ThreadExit -= DoThreadExit;
            }
            base.Dispose(disposing);
        }
    }
}
