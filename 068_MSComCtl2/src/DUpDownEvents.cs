/*
 * Declares the events the up-down control raises as IDispatch sink methods. DUpDownEvents_Event
 * and the handler delegates present the same events to .NET code. It shares the OLE drag members
 * and the stock mouse ids with DMonthViewEvents but has no key or click events. Its own events,
 * UpClick, DownClick and Change, take no arguments.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    /// <summary>
    /// Dispatch-only source interface of the control, implemented by its sink helper; its id is
    /// the one the control class asks its connection point container for. Calls arrive by
    /// dispatch id: the stock and OLE events carry the standard ids, the ids of the control's own
    /// events are not known here.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), Guid("603c7e7f-87c2-11d1-8be3-0000f8754da1"),
     InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface DUpDownEvents
    {
        /// <summary>
        /// Data is an interface pointer, and all six arguments are by reference, so a handler's
        /// changes, Effect included, return to the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(0x613)]
        void OLEDragDrop([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);

        /// <summary>
        /// State is a seventh by-reference argument; apart from it, this matches OLEDragDrop.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(0x612)]
        void OLEDragOver([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y, [In, Out] ref short State);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(0x611)]
        void OLECompleteDrag([In, Out] ref int Effect);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(0x610)]
        void OLESetData([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data, [In, Out] ref short DataFormat);

        /// <summary>
        /// Effect and DefaultCursors are both by reference, so a handler can change either.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(0x60f)]
        void OLEGiveFeedback([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(0x60e)]
        void OLEStartDrag([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data, [In, Out] ref int AllowedEffects);

        /// <summary>
        /// The mouse events use stock ids -607 to -605 and pass their arguments by value. Here the
        /// coordinates are named with lower-case x and y.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-607)]
        void MouseUp(short Button, short Shift, int x, int y);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-606)]
        void MouseMove(short Button, short Shift, int x, int y);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-605)]
        void MouseDown(short Button, short Shift, int x, int y);

        /// <summary>
        /// UpClick, DownClick and Change pass nothing in either direction, so a handler can only
        /// react to them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig]
        void UpClick();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig]
        void DownClick();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig]
        void Change();
    }
}
