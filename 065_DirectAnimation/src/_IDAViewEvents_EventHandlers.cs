/*
 * Declares nine handler types, one per event in _IDAViewEvents_Event, each with the same
 * parameters as the matching method of _IDAViewEvents so a callback's arguments pass straight
 * through. None of them returns a value.
 */
namespace DirectAnimation
{
    using System.Runtime.InteropServices;

    // One handler type per event of _IDAViewEvents, with the parameters its sink helper passes on.

    [ComVisible(false)]
    public delegate void _IDAViewEvents_ErrorEventHandler(int a, string b);

    [ComVisible(false)]
    public delegate void _IDAViewEvents_ResumeEventHandler();

    [ComVisible(false)]
    public delegate void _IDAViewEvents_PauseEventHandler();

    [ComVisible(false)]
    public delegate void _IDAViewEvents_OnFocusEventHandler(bool a);

    /// <summary>
    /// OnKey and the two mouse handlers lead with a double, so they do not match the viewer
    /// control's key and mouse handlers, which take only ints.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IDAViewEvents_OnKeyEventHandler(double a, int b, bool c, int d);

    [ComVisible(false)]
    public delegate void _IDAViewEvents_OnMouseButtonEventHandler(double a, int b, int c, int d, bool e, int f);

    [ComVisible(false)]
    public delegate void _IDAViewEvents_OnMouseMoveEventHandler(double a, int b, int c, int d);

    [ComVisible(false)]
    public delegate void _IDAViewEvents_StopEventHandler();

    [ComVisible(false)]
    public delegate void _IDAViewEvents_StartEventHandler();
}
