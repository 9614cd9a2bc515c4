/*
 * Declares twelve handler types, one per event in _IDAViewerControlEvents_Event, each copying the
 * parameters of the matching _IDAViewerControlEvents method. The abstract add_ and remove_ methods
 * of __DAViewerControl take these types.
 */
namespace DirectAnimation
{
    using System.Runtime.InteropServices;

    // One handler type per event of _IDAViewerControlEvents, with the parameters its sink helper
    // passes on.

    [ComVisible(false)]
    public delegate void _IDAViewerControlEvents_ResumeEventHandler();

    [ComVisible(false)]
    public delegate void _IDAViewerControlEvents_PauseEventHandler();

    [ComVisible(false)]
    public delegate void _IDAViewerControlEvents_StopEventHandler();

    /// <summary>
    /// Error is the only handler here that receives a string; it arrives as the BStr the control
    /// sends.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IDAViewerControlEvents_ErrorEventHandler(int a, string b);

    [ComVisible(false)]
    public delegate void _IDAViewerControlEvents_KeyDownEventHandler(int a, int b);

    [ComVisible(false)]
    public delegate void _IDAViewerControlEvents_KeyUpEventHandler(int a, int b);

    /// <summary>
    /// KeyPress takes a single int, where KeyDown and KeyUp take two.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IDAViewerControlEvents_KeyPressEventHandler(int a);

    [ComVisible(false)]
    public delegate void _IDAViewerControlEvents_ClickEventHandler();

    /// <summary>
    /// MouseMove, MouseDown and MouseUp share one four-int shape but remain distinct types, so a
    /// handler built for one must be wrapped in a new delegate before another's add_ method accepts
    /// it.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IDAViewerControlEvents_MouseMoveEventHandler(int a, int b, int c, int d);

    [ComVisible(false)]
    public delegate void _IDAViewerControlEvents_MouseDownEventHandler(int a, int b, int c, int d);

    [ComVisible(false)]
    public delegate void _IDAViewerControlEvents_MouseUpEventHandler(int a, int b, int c, int d);

    [ComVisible(false)]
    public delegate void _IDAViewerControlEvents_StartEventHandler();
}
