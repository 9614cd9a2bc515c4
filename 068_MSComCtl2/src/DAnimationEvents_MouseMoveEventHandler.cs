/*
 * Handler signature for the animation control's MouseMove event, pixel coordinates as ints.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DAnimationEvents_MouseMoveEventHandler(short Button, short Shift, int x, int y);
}
