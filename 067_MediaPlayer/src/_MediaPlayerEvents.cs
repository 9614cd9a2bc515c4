/*
 * Declares the dispatch interface through which the player raises its events, a .NET event
 * interface that mirrors it event for event, and a delegate type for each event. The player calls
 * a sink that implements _MediaPlayerEvents, and the sink passes the arguments on to a delegate of
 * the matching type. Those delegate types are what _MediaPlayerEvents_Event exposes as events.
 * Each delegate takes the same parameters in the same order as its interface method, so a handler
 * sees what the player sent, and the ref parameters of the key events let a handler's change go
 * back to the player.
 */
namespace MediaPlayer
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The player's event interface, found on its connection point by the IID that MediaPlayer's
    /// Init_MediaPlayerEvents passes to FindConnectionPoint. The negative DispIds are the standard
    /// OLE ids of the stock mouse, key and ready-state events; the player's own events take the ids
    /// the runtime gives them, as the player's own numbering is not known here.
    /// </summary>
    [ComImport, Guid("2D3A4C40-E711-11D0-94AB-0080C74C7E95"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    public interface _MediaPlayerEvents
    {
        /// <summary>
        /// The player calls these methods through IDispatch, so a call is matched by dispatch id,
        /// not by its place in this list. The ready state arrives typed as MPReadyStateConstants,
        /// but an integer outside the enum's named members still arrives unchanged.
        /// </summary>
        [DispId(-609)]
        void ReadyStateChange([In] MPReadyStateConstants ReadyState);
        void DisplayModeChange();
        /// <summary>
        /// Both positions are doubles: the value before the change comes first and the value after
        /// it second.
        /// </summary>
        void PositionChange([In] double oldPosition, [In] double newPosition);
        void Disconnect([In] int Result);
        void NewStream();
        /// <summary>
        /// The description comes in as a BSTR and is marshalled into a .NET string; the two
        /// integers pass through unchanged.
        /// </summary>
        void Warning([In] int WarningType, [In] int Param, [In, MarshalAs(UnmanagedType.BStr)] string Description);
        void MarkerHit([In] int MarkerNum);
        void Error();
        /// <summary>
        /// Start arrives as a .NET bool, not as a raw integer flag.
        /// </summary>
        void Buffering([In] bool Start);
        void ScriptCommand([In, MarshalAs(UnmanagedType.BStr)] string scType, [In, MarshalAs(UnmanagedType.BStr)] string Param);
        /// <summary>
        /// Both state events pass the previous state first and the new one second; the integers are
        /// not interpreted here.
        /// </summary>
        void PlayStateChange([In] int OldState, [In] int NewState);
        void OpenStateChange([In] int OldState, [In] int NewState);
        /// <summary>
        /// The mouse events share one shape. Button and Shift are 16-bit values and the x and y
        /// coordinates are 32-bit integers, all passed in only.
        /// </summary>
        [DispId(-601)]
        void DblClick([In] short Button, [In] short Shift, [In] int x, [In] int y);
        [DispId(-600)]
        void Click([In] short Button, [In] short Shift, [In] int x, [In] int y);
        [DispId(-607)]
        void MouseUp([In] short Button, [In] short Shift, [In] int x, [In] int y);
        [DispId(-605)]
        void MouseDown([In] short Button, [In] short Shift, [In] int x, [In] int y);
        [DispId(-606)]
        void MouseMove([In] short Button, [In] short Shift, [In] int x, [In] int y);
        /// <summary>
        /// [In, Out] makes KeyAscii a by-reference argument, so whatever value a handler leaves in
        /// it is marshalled back to the player when the call returns.
        /// </summary>
        [DispId(-603)]
        void KeyPress([In, Out] ref short KeyAscii);
        /// <summary>
        /// KeyCode travels both ways like KeyAscii. Shift is passed in only, so a handler's change
        /// to Shift is not returned.
        /// </summary>
        [DispId(-604)]
        void KeyUp([In, Out] ref short KeyCode, [In] short Shift);
        [DispId(-602)]
        void KeyDown([In, Out] ref short KeyCode, [In] short Shift);
        void EndOfStream([In] int Result);
        void DVDNotify([In] int EventCode, [In] int EventParam1, [In] int EventParam2);
    }

    /// <summary>
    /// The events of _MediaPlayerEvents as .NET events, which MediaPlayer provides: a handler added
    /// here is advised on the player's connection point through its own sink.
    /// </summary>
    [ComVisible(false)]
    public interface _MediaPlayerEvents_Event
    {
        /// <summary>
        /// Each event pairs with the method of the same name in _MediaPlayerEvents and uses the
        /// delegate declared below with matching parameters, so a sink can forward the player's
        /// arguments to it directly.
        /// </summary>
        event _MediaPlayerEvents_ReadyStateChangeEventHandler ReadyStateChange;
        event _MediaPlayerEvents_DisplayModeChangeEventHandler DisplayModeChange;
        event _MediaPlayerEvents_PositionChangeEventHandler PositionChange;
        event _MediaPlayerEvents_DisconnectEventHandler Disconnect;
        event _MediaPlayerEvents_NewStreamEventHandler NewStream;
        event _MediaPlayerEvents_WarningEventHandler Warning;
        event _MediaPlayerEvents_MarkerHitEventHandler MarkerHit;
        event _MediaPlayerEvents_ErrorEventHandler Error;
        event _MediaPlayerEvents_BufferingEventHandler Buffering;
        event _MediaPlayerEvents_ScriptCommandEventHandler ScriptCommand;
        event _MediaPlayerEvents_PlayStateChangeEventHandler PlayStateChange;
        event _MediaPlayerEvents_OpenStateChangeEventHandler OpenStateChange;
        event _MediaPlayerEvents_DblClickEventHandler DblClick;
        event _MediaPlayerEvents_ClickEventHandler Click;
        event _MediaPlayerEvents_MouseUpEventHandler MouseUp;
        event _MediaPlayerEvents_MouseDownEventHandler MouseDown;
        event _MediaPlayerEvents_MouseMoveEventHandler MouseMove;
        event _MediaPlayerEvents_KeyPressEventHandler KeyPress;
        event _MediaPlayerEvents_KeyUpEventHandler KeyUp;
        event _MediaPlayerEvents_KeyDownEventHandler KeyDown;
        event _MediaPlayerEvents_EndOfStreamEventHandler EndOfStream;
        event _MediaPlayerEvents_DVDNotifyEventHandler DVDNotify;
    }

    /// <summary>
    /// ComVisible(false) keeps these delegate types out of what COM sees; they are used only on the
    /// .NET side, between the sink and the handlers.
    /// </summary>
    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_ReadyStateChangeEventHandler(MPReadyStateConstants ReadyState);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_DisplayModeChangeEventHandler();

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_PositionChangeEventHandler(double oldPosition, double newPosition);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_DisconnectEventHandler(int Result);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_NewStreamEventHandler();

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_WarningEventHandler(int WarningType, int Param, string Description);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_MarkerHitEventHandler(int MarkerNum);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_ErrorEventHandler();

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_BufferingEventHandler(bool Start);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_ScriptCommandEventHandler(string scType, string Param);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_PlayStateChangeEventHandler(int OldState, int NewState);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_OpenStateChangeEventHandler(int OldState, int NewState);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_DblClickEventHandler(short Button, short Shift, int x, int y);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_ClickEventHandler(short Button, short Shift, int x, int y);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_MouseUpEventHandler(short Button, short Shift, int x, int y);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_MouseDownEventHandler(short Button, short Shift, int x, int y);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_MouseMoveEventHandler(short Button, short Shift, int x, int y);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_KeyPressEventHandler(ref short KeyAscii);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_KeyUpEventHandler(ref short KeyCode, short Shift);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_KeyDownEventHandler(ref short KeyCode, short Shift);

    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_EndOfStreamEventHandler(int Result);

    /// <summary>
    /// Like the others, this delegate returns void, so the player gets nothing back from a handler
    /// except through the ref parameters of the key events.
    /// </summary>
    [ComVisible(false)]
    public delegate void _MediaPlayerEvents_DVDNotifyEventHandler(int EventCode, int EventParam1, int EventParam2);
}
