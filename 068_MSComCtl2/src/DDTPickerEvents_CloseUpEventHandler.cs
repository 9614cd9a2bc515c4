/*
 * Handler signature for the picker's CloseUp event, kept out of COM.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DDTPickerEvents_CloseUpEventHandler();
}
