/*
 * Declares the dispatch event interface of a date-time picker control: events carrying a callback
 * field name, change, drop-down and close-up, stock keyboard and mouse events, and OLE
 * drag-and-drop. Calls arrive through IDispatch and are matched by DispId, so the order of
 * attributes and methods is irrelevant but each DispId must match the control. Methods with ref or
 * out parameters are the only way a handler hands values back to the control.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace MSComCtl2
{
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("20dd1b9d-87c4-11d1-8be3-0000f8754da1"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface DDTPickerEvents
    {
        /// <summary>
        /// CallbackDate is in/out, so a handler can replace the date in response to a key in the
        /// named callback field; strings cross as BSTRs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(1)]
        void CallbackKeyDown([In] short KeyCode, [In] short Shift, [In, MarshalAs(UnmanagedType.BStr)] string CallbackField, [In, Out] ref DateTime CallbackDate);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(2)]
        void Change();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(3)]
        void CloseUp();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-600)]
        void Click();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         DispId(4), PreserveSig]
        void DropDown();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-601)]
        void DblClick();

        /// <summary>
        /// Format returns the text for a callback field through an out BSTR; the handler must
        /// assign FormattedString before returning, as C# requires for out parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         DispId(5), PreserveSig]
        void Format([In, MarshalAs(UnmanagedType.BStr)] string CallbackField, [MarshalAs(UnmanagedType.BStr)] out string FormattedString);

        /// <summary>
        /// Size is an out short the handler must set for the named callback field.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(6)]
        void FormatSize([In, MarshalAs(UnmanagedType.BStr)] string CallbackField, out short Size);

        /// <summary>
        /// KeyCode is passed by reference, so a handler can change it and the changed value goes
        /// back to the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-602)]
        void KeyDown(ref short KeyCode, short Shift);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-604)]
        void KeyUp(ref short KeyCode, short Shift);

        /// <summary>
        /// KeyAscii is likewise by reference and returns to the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-603)]
        void KeyPress(ref short KeyAscii);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-605)]
        void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

        /// <summary>
        /// Mouse events give pixel coordinates as ints, unlike the float coordinates of the OLE
        /// drag events.
        /// </summary>
        [PreserveSig, DispId(-606), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(-607), PreserveSig]
        void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x611)]
        void OLECompleteDrag([In, Out] ref int Effect);

        /// <summary>
        /// OLEDragDrop and OLEDragOver pass every argument by reference, including the data object,
        /// so changes to Effect return to the control.
        /// </summary>
        [PreserveSig, DispId(0x613), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OLEDragDrop([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);

        [PreserveSig, DispId(0x612), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OLEDragOver([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y, [In, Out] ref short State);

        /// <summary>
        /// DefaultCursors is in/out as well; its final value goes back to the control.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x60f)]
        void OLEGiveFeedback([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);

        [DispId(0x610), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
        void OLESetData([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data, [In, Out] ref short DataFormat);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, DispId(0x60e)]
        void OLEStartDrag([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data, [In, Out] ref int AllowedEffects);
    }
}
