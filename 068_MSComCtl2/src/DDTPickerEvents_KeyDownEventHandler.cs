/*
 * Handler signature for the picker's KeyDown event; KeyCode is by reference.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DDTPickerEvents_KeyDownEventHandler(ref short KeyCode, short Shift);
}
