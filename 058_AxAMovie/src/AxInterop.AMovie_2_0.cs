/*
 * Forwards notifications arriving through the AMovie.DActiveMovieEvents2 interface to .NET events
 * on an AxActiveMovie control. Each interface method packs its arguments into an event-argument
 * object, or a fresh EventArgs when there are none, and hands it to the matching RaiseOn method of
 * the parent, with the parent as sender so handlers see the control rather than this sink. For the
 * by-reference arguments of Error, KeyPress, KeyUp and KeyDown, the value is read back from the
 * event object after the raise, which lets handlers change what goes back to the caller. The
 * delegates at the end give the handler signatures for the events that carry their own argument
 * classes.
 */
namespace AxAMovie
{
    using System;
    using System.Resources;
    using System.Security.Permissions;
    using System.Windows.Forms;


    /// <summary>
    /// Holds no state besides the parent, so each call is handled alone and the order of calls is
    /// whatever order the notifications arrive in.
    /// </summary>
    public class AxActiveMovieEventMulticaster : AMovie.DActiveMovieEvents2
    {
        
        /// <summary>
        /// The control that receives all forwarded events; it is set only by the constructor, and
        /// if it is null every interface method throws when it calls a RaiseOn method.
        /// </summary>
        private AxActiveMovie parent;
        
        public AxActiveMovieEventMulticaster(AxActiveMovie parent)
        {
            this.parent = parent;
        }
        

        public virtual void ScriptCommand(string bstrType, string bstrText)
        {
            AxAMovie.DActiveMovieEvents2_ScriptCommandEvent e = 
                new AxAMovie.DActiveMovieEvents2_ScriptCommandEvent(bstrType, bstrText);
            // Both strings reach the handlers as given; nothing here checks or converts them.
            parent.RaiseOnScriptCommand(parent, e);
        }
        

        public virtual void ReadyStateChange(AMovie.ReadyStateConstants readyState)
        {
            AxAMovie.DActiveMovieEvents2_ReadyStateChangeEvent e = 
                new AxAMovie.DActiveMovieEvents2_ReadyStateChangeEvent(readyState);
            parent.RaiseOnReadyStateChange(parent, e);
        }
        

        /// <summary>
        /// Events without arguments still build a new EventArgs per call rather than sharing one
        /// instance.
        /// </summary>
        public virtual void DisplayModeChange()
        {
            System.EventArgs e = 
                new System.EventArgs();
            parent.RaiseOnDisplayModeChange(parent, e);
        }
        

        public virtual void Error(short sCode, string description, string source, ref bool cancelDisplay)
        {
            AxAMovie.DActiveMovieEvents2_ErrorEvent e = 
                new AxAMovie.DActiveMovieEvents2_ErrorEvent(sCode, description, source, cancelDisplay);
            parent.RaiseOnError(parent, e);
            // Copying the flag back is what returns a handler's choice to the caller: if the
            // caller passes false and a handler sets e.cancelDisplay to true, the caller sees
            // true; without this line the change would stay on the discarded event object.
            cancelDisplay = e.cancelDisplay;
        }
        

        public virtual void MouseUp(short button, short shift, int x, int y)
        {
            AxAMovie.DActiveMovieEvents2_MouseUpEvent e = 
                new AxAMovie.DActiveMovieEvents2_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }
        

        public virtual void MouseMove(short button, short shift, int x, int y)
        {
            AxAMovie.DActiveMovieEvents2_MouseMoveEvent e = 
                new AxAMovie.DActiveMovieEvents2_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }
        

        public virtual void MouseDown(short button, short shift, int x, int y)
        {
            AxAMovie.DActiveMovieEvents2_MouseDownEvent e = 
                new AxAMovie.DActiveMovieEvents2_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }
        

        public virtual void KeyPress(ref short keyAscii)
        {
            AxAMovie.DActiveMovieEvents2_KeyPressEvent e = 
                new AxAMovie.DActiveMovieEvents2_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
            // keyAscii becomes whatever the handlers leave in e.keyAscii, and if none changes it
            // the original value returns unchanged.
            keyAscii = e.keyAscii;
        }
        

        public virtual void KeyUp(ref short keyCode, short shift)
        {
            AxAMovie.DActiveMovieEvents2_KeyUpEvent e = 
                new AxAMovie.DActiveMovieEvents2_KeyUpEvent(keyCode, shift);
            parent.RaiseOnKeyUpEvent(parent, e);
            // Only keyCode is by reference, so it alone can flow back; shift is passed by value.
            keyCode = e.keyCode;
        }
        

        public virtual void KeyDown(ref short keyCode, short shift)
        {
            AxAMovie.DActiveMovieEvents2_KeyDownEvent e = 
                new AxAMovie.DActiveMovieEvents2_KeyDownEvent(keyCode, shift);
            parent.RaiseOnKeyDownEvent(parent, e);
            // Same copy-back as KeyUp, so a handler can replace the key code reported to the
            // caller.
            keyCode = e.keyCode;
        }
        

        public virtual void DblClick()
        {
            System.EventArgs e = 
                new System.EventArgs();
            parent.RaiseOnDblClick(parent, e);
        }
        

        public virtual void Click()
        {
            System.EventArgs e = 
                new System.EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }
        

        public virtual void OpenComplete()
        {
            System.EventArgs e = 
                new System.EventArgs();
            parent.RaiseOnOpenComplete(parent, e);
        }
        

        public virtual void Timer()
        {
            System.EventArgs e = 
                new System.EventArgs();
            parent.RaiseOnTimer(parent, e);
        }
        

        public virtual void PositionChange(double oldPosition, double newPosition)
        {
            // Old and new positions are passed as received, with no check of their order or range.
            AxAMovie.DActiveMovieEvents2_PositionChangeEvent e = 
                new AxAMovie.DActiveMovieEvents2_PositionChangeEvent(oldPosition, newPosition);
            parent.RaiseOnPositionChange(parent, e);
        }
        

        public virtual void StateChange(int oldState, int newState)
        {
            // The states stay raw integers and are not mapped to any enumeration before reaching
            // handlers.
            AxAMovie.DActiveMovieEvents2_StateChangeEvent e = 
                new AxAMovie.DActiveMovieEvents2_StateChangeEvent(oldState, newState);
            parent.RaiseOnStateChange(parent, e);
        }

    }



    /// <summary>
    /// Handlers of these delegates receive the AxActiveMovie as sender, because the multicaster
    /// passes its parent and not itself.
    /// </summary>
    public delegate void DActiveMovieEvents2_ErrorEventHandler(object sender, DActiveMovieEvents2_ErrorEvent e);

    public delegate void DActiveMovieEvents2_KeyDownEventHandler(object sender, DActiveMovieEvents2_KeyDownEvent e);

    public delegate void DActiveMovieEvents2_KeyPressEventHandler(object sender, DActiveMovieEvents2_KeyPressEvent e);

    public delegate void DActiveMovieEvents2_KeyUpEventHandler(object sender, DActiveMovieEvents2_KeyUpEvent e);

    public delegate void DActiveMovieEvents2_MouseDownEventHandler(object sender, DActiveMovieEvents2_MouseDownEvent e);

    public delegate void DActiveMovieEvents2_MouseMoveEventHandler(object sender, DActiveMovieEvents2_MouseMoveEvent e);

    public delegate void DActiveMovieEvents2_MouseUpEventHandler(object sender, DActiveMovieEvents2_MouseUpEvent e);

    public delegate void DActiveMovieEvents2_PositionChangeEventHandler(object sender, DActiveMovieEvents2_PositionChangeEvent e);

    public delegate void DActiveMovieEvents2_ReadyStateChangeEventHandler(object sender, DActiveMovieEvents2_ReadyStateChangeEvent e);

    public delegate void DActiveMovieEvents2_ScriptCommandEventHandler(object sender, DActiveMovieEvents2_ScriptCommandEvent e);

    public delegate void DActiveMovieEvents2_StateChangeEventHandler(object sender, DActiveMovieEvents2_StateChangeEvent e);
}
