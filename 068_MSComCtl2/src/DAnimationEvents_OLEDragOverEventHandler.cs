/*
 * Handler signature for OLEDragOver; like the drop handler, with an extra by-reference State
 * argument.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DAnimationEvents_OLEDragOverEventHandler([In, Out] ref IVBDataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y, [In, Out] ref short State);
}
