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
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), Guid("fe387539-44a3-11d1-b5b7-0000c09000c4"),
     InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface DFlatSBEvents
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig]
        void Scroll();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime),
         PreserveSig]
        void Change();
    }
}
