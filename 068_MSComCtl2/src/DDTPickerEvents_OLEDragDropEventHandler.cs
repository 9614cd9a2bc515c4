/*
 * Handler signature for the picker's OLE drop; all six arguments are by reference, so changes
 * return.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DDTPickerEvents_OLEDragDropEventHandler([In, Out] ref IVBDataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
}
