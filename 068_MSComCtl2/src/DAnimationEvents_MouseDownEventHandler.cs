/*
 * Handler signature for the animation control's MouseDown event, pixel coordinates as ints.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DAnimationEvents_MouseDownEventHandler(short Button, short Shift, int x, int y);
}
