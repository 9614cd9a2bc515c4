/*
 * Declares the events the month-view control raises as methods a sink object receives through
 * IDispatch. DMonthViewEvents_Event and the handler delegates give the same events their .NET
 * form. The member order carries no meaning for the control, but each id does. By-reference
 * parameters marked In and Out let a handler write values that go back to the control. By-value
 * parameters are copies, so a handler's changes to them stay local.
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
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), Guid("232e4569-87c3-11d1-8be3-0000f8754da1"),
     InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface DMonthViewEvents
    {
        /// <summary>
        /// The OLE drag and drop events use ids 0x60e through 0x613. Data arrives as an interface
        /// pointer, and all six arguments are by reference, so values a handler writes, Effect
        /// among them, return to the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(0x613)]
        void OLEDragDrop([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);

        /// <summary>
        /// OLEDragOver adds State as a seventh by-reference argument. It is otherwise the same as
        /// OLEDragDrop.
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
        /// DefaultCursors is by reference as well, so a handler can change it alongside Effect.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(0x60f)]
        void OLEGiveFeedback([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(0x60e)]
        void OLEStartDrag([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data, [In, Out] ref int AllowedEffects);

        /// <summary>
        /// The mouse events use the stock ids -605 to -607. Their four arguments are by value, so
        /// changes a handler makes to them do not return.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-607)]
        void MouseUp(short Button, short Shift, int X, int Y);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-606)]
        void MouseMove(short Button, short Shift, int X, int Y);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-605)]
        void MouseDown(short Button, short Shift, int X, int Y);

        /// <summary>
        /// KeyAscii is by reference, so a handler can replace the key value the control gets back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-603)]
        void KeyPress([In, Out] ref short KeyAscii);

        /// <summary>
        /// KeyUp and KeyDown pass KeyCode by reference but Shift by value, so only KeyCode can be
        /// changed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-604)]
        void KeyUp([In, Out] ref short KeyCode, short Shift);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-602)]
        void KeyDown([In, Out] ref short KeyCode, short Shift);

        /// <summary>
        /// DblClick (-601) and Click (-600) are stock events without arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-601)]
        void DblClick();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-600)]
        void Click();

        /// <summary>
        /// cancel is passed by reference, so a value set in the sink returns to the control. The
        /// two dates are by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig]
        void SelChange(System.DateTime StartDate, System.DateTime EndDate, [In, Out] ref bool cancel);

        /// <summary>
        /// State is a by-reference array, so elements written into it, or a new array assigned to
        /// it, return to the caller. Count travels as a 16-bit value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig]
        void GetDayBold(System.DateTime StartDate, short Count, [In, Out] ref System.Array State);

        /// <summary>
        /// Both date-click events receive a single DateTime by value, and nothing flows back from
        /// them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig]
        void DateDblClick(System.DateTime DateClicked);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig]
        void DateClick(System.DateTime DateClicked);
    }
}
