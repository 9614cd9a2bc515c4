/*
 * Handler signature for OLECompleteDrag; Effect is passed by reference both ways.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DAnimationEvents_OLECompleteDragEventHandler([In, Out] ref int Effect);
}
