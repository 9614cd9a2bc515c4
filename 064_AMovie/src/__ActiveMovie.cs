/*
 * Declares the control's COM class for import: constructing it creates the COM object by the class
 * id instead of running managed code. FCanCreate marks the class creatable,
 * ClassInterfaceType.None stops a class interface from being generated, and ComSourceInterfaces
 * names DActiveMovieEvents2 as its event interface in a list ended by two null characters. The
 * thirty-two add_ and remove_ methods are extern with no body, and the runtime supplies each one.
 */
namespace AMovie
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The ActiveMovie control's COM class, which ActiveMovie extends: creating an ActiveMovie
    /// creates the control under this class id, and ActiveMovie's casts to COM interfaces query it.
    /// The add_ and remove_ members are the event accessors that ActiveMovie overrides with its
    /// own sink bookkeeping.
    /// </summary>
    [ComImport, Guid("05589FA1-C356-11CE-BF01-00AA0055595A"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("AMovie.DActiveMovieEvents2\0\0")]
    public class __ActiveMovie
    {
        /// <summary>
        /// InternalCall with MethodCodeType.Runtime tells the loader that the runtime, not IL in
        /// this assembly, provides the body; every method below carries the same attribute.
        /// StateChange handlers get the old and new state as ints, the values that CurrentState
        /// types as StateConstants.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_StateChange(DActiveMovieEvents2_StateChangeEventHandler Event);
        /// <summary>
        /// remove_ takes the same delegate type as its add_, so a handler can only be detached with
        /// a delegate of that event's type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_StateChange(DActiveMovieEvents2_StateChangeEventHandler Event);
        /// <summary>
        /// PositionChange handlers receive the old and new position as doubles.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_PositionChange(DActiveMovieEvents2_PositionChangeEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_PositionChange(DActiveMovieEvents2_PositionChangeEventHandler Event);
        /// <summary>
        /// Timer, OpenComplete, Click, DblClick and DisplayModeChange all take handlers with no
        /// arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_Timer(DActiveMovieEvents2_TimerEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_Timer(DActiveMovieEvents2_TimerEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_OpenComplete(DActiveMovieEvents2_OpenCompleteEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_OpenComplete(DActiveMovieEvents2_OpenCompleteEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_Click(DActiveMovieEvents2_ClickEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_Click(DActiveMovieEvents2_ClickEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_DblClick(DActiveMovieEvents2_DblClickEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_DblClick(DActiveMovieEvents2_DblClickEventHandler Event);
        /// <summary>
        /// The KeyDown handler's KeyCode is by ref, as are KeyUp's KeyCode and KeyPress's KeyAscii,
        /// so handlers can hand a changed key back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_KeyDown(DActiveMovieEvents2_KeyDownEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_KeyDown(DActiveMovieEvents2_KeyDownEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_KeyUp(DActiveMovieEvents2_KeyUpEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_KeyUp(DActiveMovieEvents2_KeyUpEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_KeyPress(DActiveMovieEvents2_KeyPressEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_KeyPress(DActiveMovieEvents2_KeyPressEventHandler Event);
        /// <summary>
        /// The three mouse events share one argument list: Button and Shift as shorts, x and y as
        /// ints.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_MouseDown(DActiveMovieEvents2_MouseDownEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_MouseDown(DActiveMovieEvents2_MouseDownEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_MouseMove(DActiveMovieEvents2_MouseMoveEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_MouseMove(DActiveMovieEvents2_MouseMoveEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_MouseUp(DActiveMovieEvents2_MouseUpEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_MouseUp(DActiveMovieEvents2_MouseUpEventHandler Event);
        /// <summary>
        /// The Error handler gets a short code, two strings and a by-ref CancelDisplay flag.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_Error(DActiveMovieEvents2_ErrorEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_Error(DActiveMovieEvents2_ErrorEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_DisplayModeChange(DActiveMovieEvents2_DisplayModeChangeEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_DisplayModeChange(DActiveMovieEvents2_DisplayModeChangeEventHandler Event);
        /// <summary>
        /// ReadyStateChange handlers receive a ReadyStateConstants value, the same type
        /// IActiveMovie3.ReadyState returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_ReadyStateChange(DActiveMovieEvents2_ReadyStateChangeEventHandler Event);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_ReadyStateChange(DActiveMovieEvents2_ReadyStateChangeEventHandler Event);
        /// <summary>
        /// ScriptCommand is the last pair; its handler receives two strings.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_ScriptCommand(DActiveMovieEvents2_ScriptCommandEventHandler Event);
        /// <summary>
        /// Each of these methods is virtual, so an override in a subclass replaces the
        /// runtime-supplied body for every call made through a __ActiveMovie reference too.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_ScriptCommand(DActiveMovieEvents2_ScriptCommandEventHandler Event);
    }
}
