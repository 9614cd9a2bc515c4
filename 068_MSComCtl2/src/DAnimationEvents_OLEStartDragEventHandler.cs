/*
 * Handler signature for OLEStartDrag; the handler can change AllowedEffects by reference.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DAnimationEvents_OLEStartDragEventHandler([In, Out] ref IVBDataObject Data, [In, Out] ref int AllowedEffects);
}
