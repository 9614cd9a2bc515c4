/*
 * Implements each of the twelve events of _IDAViewerControlEvents_Event explicitly, passing the
 * handler to the class's add_ or remove_ method of the same name and keeping no delegate here, so
 * whatever those methods do with a handler is the only registration there is.
 */
namespace DirectAnimation
{
    /// <summary>
    /// Joins the events of _IDAViewerControlEvents_Event to DAViewerControl's add_ and remove_ methods,
    /// so a handler added with += on the event interface goes through the same sinks.
    /// </summary>
    public partial class DAViewerControl
    {
        /// <summary>
        /// Explicit, so the event is seen only through the interface; code holding a
        /// DAViewerControl calls add_Resume and remove_Resume directly.
        /// </summary>
        event _IDAViewerControlEvents_ResumeEventHandler _IDAViewerControlEvents_Event.Resume { add { this.add_Resume(value); } remove { this.remove_Resume(value); } }
        event _IDAViewerControlEvents_PauseEventHandler _IDAViewerControlEvents_Event.Pause { add { this.add_Pause(value); } remove { this.remove_Pause(value); } }
        event _IDAViewerControlEvents_StopEventHandler _IDAViewerControlEvents_Event.Stop { add { this.add_Stop(value); } remove { this.remove_Stop(value); } }
        /// <summary>
        /// Removal works only as far as remove_Error matches the delegate given earlier to
        /// add_Error; nothing here tracks it.
        /// </summary>
        event _IDAViewerControlEvents_ErrorEventHandler _IDAViewerControlEvents_Event.Error { add { this.add_Error(value); } remove { this.remove_Error(value); } }
        event _IDAViewerControlEvents_KeyDownEventHandler _IDAViewerControlEvents_Event.KeyDown { add { this.add_KeyDown(value); } remove { this.remove_KeyDown(value); } }
        event _IDAViewerControlEvents_KeyUpEventHandler _IDAViewerControlEvents_Event.KeyUp { add { this.add_KeyUp(value); } remove { this.remove_KeyUp(value); } }
        event _IDAViewerControlEvents_KeyPressEventHandler _IDAViewerControlEvents_Event.KeyPress { add { this.add_KeyPress(value); } remove { this.remove_KeyPress(value); } }
        event _IDAViewerControlEvents_ClickEventHandler _IDAViewerControlEvents_Event.Click { add { this.add_Click(value); } remove { this.remove_Click(value); } }
        event _IDAViewerControlEvents_MouseMoveEventHandler _IDAViewerControlEvents_Event.MouseMove { add { this.add_MouseMove(value); } remove { this.remove_MouseMove(value); } }
        event _IDAViewerControlEvents_MouseDownEventHandler _IDAViewerControlEvents_Event.MouseDown { add { this.add_MouseDown(value); } remove { this.remove_MouseDown(value); } }
        event _IDAViewerControlEvents_MouseUpEventHandler _IDAViewerControlEvents_Event.MouseUp { add { this.add_MouseUp(value); } remove { this.remove_MouseUp(value); } }
        /// <summary>
        /// Start comes last; an event added to the interface needs its own forwarding line like
        /// these.
        /// </summary>
        event _IDAViewerControlEvents_StartEventHandler _IDAViewerControlEvents_Event.Start { add { this.add_Start(value); } remove { this.remove_Start(value); } }
    }
}
