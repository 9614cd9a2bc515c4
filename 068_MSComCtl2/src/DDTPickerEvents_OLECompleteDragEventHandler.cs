/*
 * Handler signature for the picker's OLECompleteDrag; Effect passes by reference.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DDTPickerEvents_OLECompleteDragEventHandler([In, Out] ref int Effect);
}
