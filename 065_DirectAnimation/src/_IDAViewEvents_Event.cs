/*
 * Exposes the nine callbacks of the view's dispatch interface as .NET events, each typed by its
 * own handler delegate, so DAView can be subscribed to with += and -=. ComVisible(false) keeps the
 * interface out of what COM sees.
 */
namespace DirectAnimation
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The events of _IDAViewEvents as .NET events, which DAView declares.
    /// </summary>
    [ComVisible(false)]
    public interface _IDAViewEvents_Event
    {
        event _IDAViewEvents_ErrorEventHandler Error;
        event _IDAViewEvents_ResumeEventHandler Resume;
        event _IDAViewEvents_PauseEventHandler Pause;
        event _IDAViewEvents_OnFocusEventHandler OnFocus;
        event _IDAViewEvents_OnKeyEventHandler OnKey;
        event _IDAViewEvents_OnMouseButtonEventHandler OnMouseButton;
        event _IDAViewEvents_OnMouseMoveEventHandler OnMouseMove;
        event _IDAViewEvents_StopEventHandler Stop;
        event _IDAViewEvents_StartEventHandler Start;
    }
}
