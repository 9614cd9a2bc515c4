/*
 * Handler signature for the picker's KeyPress event; KeyAscii is by reference.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DDTPickerEvents_KeyPressEventHandler(ref short KeyAscii);
}
