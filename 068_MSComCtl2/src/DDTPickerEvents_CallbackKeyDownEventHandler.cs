/*
 * Handler signature for the picker's callback key-down event; CallbackDate returns by reference to
 * the raiser.
 */
using System;
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DDTPickerEvents_CallbackKeyDownEventHandler(
        [In] short KeyCode, [In] short Shift, [In] string CallbackField,
        [In, Out] ref DateTime CallbackDate);
}
