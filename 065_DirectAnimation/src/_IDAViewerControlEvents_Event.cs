/*
 * Exposes the twelve callbacks of the viewer controls' dispatch interface as .NET events, each
 * typed by its own handler delegate. Because of ComVisible(false), only .NET code sees the
 * interface, and C# callers reach its accessors through += and -=.
 */
namespace DirectAnimation
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The events of _IDAViewerControlEvents as .NET events, which DAViewerControl and
    /// DAViewerControlWindowed provide through their add_ and remove_ methods.
    /// </summary>
    [ComVisible(false)]
    public interface _IDAViewerControlEvents_Event
    {
        event _IDAViewerControlEvents_ResumeEventHandler Resume;
        event _IDAViewerControlEvents_PauseEventHandler Pause;
        event _IDAViewerControlEvents_StopEventHandler Stop;
        event _IDAViewerControlEvents_ErrorEventHandler Error;
        /// <summary>
        /// Unlike the view's events, the key and mouse events here carry only ints, and there is no
        /// focus event.
        /// </summary>
        event _IDAViewerControlEvents_KeyDownEventHandler KeyDown;
        event _IDAViewerControlEvents_KeyUpEventHandler KeyUp;
        event _IDAViewerControlEvents_KeyPressEventHandler KeyPress;
        event _IDAViewerControlEvents_ClickEventHandler Click;
        event _IDAViewerControlEvents_MouseMoveEventHandler MouseMove;
        event _IDAViewerControlEvents_MouseDownEventHandler MouseDown;
        event _IDAViewerControlEvents_MouseUpEventHandler MouseUp;
        event _IDAViewerControlEvents_StartEventHandler Start;
    }
}
