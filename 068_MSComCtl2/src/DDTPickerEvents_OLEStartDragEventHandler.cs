/*
 * Drag-start handler. A value the handler assigns to AllowedEffects is passed back.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DDTPickerEvents_OLEStartDragEventHandler([In, Out] ref IVBDataObject Data, [In, Out] ref int AllowedEffects);
}
