/*
 * Handler signature for the picker's MouseUp event, pixel coordinates as ints.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DDTPickerEvents_MouseUpEventHandler(short Button, short Shift, int x, int y);
}
