/*
 * Declares the dispatch event interface an animation control raises: stock click, double-click and
 * mouse events plus the OLE drag-and-drop sequence. Because it is IDispatch-based, calls arrive
 * through Invoke and are matched by DispId, not by method order, so each DispId must match the
 * control's type library. The per-event delegate types beside it mirror these signatures.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace MSComCtl2
{
    /// <summary>
    /// ComImport marks the interface as defined by COM under the given GUID; the hidden flag keeps
    /// it out of type library browsers.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), Guid("b09de714-87c1-11d1-8be3-0000f8754da1"),
     InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface DAnimationEvents
    {
        /// <summary>
        /// Negative DispIds such as -600 are the standard OLE stock event ids; PreserveSig keeps
        /// the void signature without HRESULT-to-exception mapping.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-600)]
        void Click();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-601)]
        void DblClick();

        /// <summary>
        /// Coordinates are pixel ints, as the OLE_XPOS_PIXELS alias records, whereas the OLE drag
        /// events below pass float coordinates.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-605)]
        void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x,
                       [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-606)]
        void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x,
                       [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(-607)]
        void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x,
                     [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

        /// <summary>
        /// Effect is in/out: the value the handler leaves in it is marshalled back to the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         DispId(0x611), PreserveSig]
        void OLECompleteDrag([In, Out] ref int Effect);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(0x613)]
        void OLEDragDrop([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data,
                         [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift,
                         [In, Out] ref float x, [In, Out] ref float y);

        /// <summary>
        /// Same arguments as OLEDragDrop plus State, all by reference, so a handler can change
        /// Effect during the drag and the control sees it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig, DispId(0x612)]
        void OLEDragOver([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data,
                         [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift,
                         [In, Out] ref float x, [In, Out] ref float y, [In, Out] ref short State);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         DispId(0x60f), PreserveSig]
        void OLEGiveFeedback([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         DispId(0x610), PreserveSig]
        void OLESetData([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data,
                        [In, Out] ref short DataFormat);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         DispId(0x60e), PreserveSig]
        void OLEStartDrag([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data,
                          [In, Out] ref int AllowedEffects);
    }
}
