/*
 * Matches the fields of DUpDownEvents_MouseMoveEvent: short button and shift, integer x and y.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DUpDownEvents_MouseMoveEventHandler(short Button, short Shift, int x, int y);
}
