/*
 * Handler signature for the picker's MouseDown event, pixel coordinates as ints.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DDTPickerEvents_MouseDownEventHandler(short Button, short Shift, int x, int y);
}
