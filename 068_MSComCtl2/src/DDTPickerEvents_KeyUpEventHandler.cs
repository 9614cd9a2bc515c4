/*
 * Handler signature for the picker's KeyUp event; KeyCode is by reference.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DDTPickerEvents_KeyUpEventHandler(ref short KeyCode, short Shift);
}
