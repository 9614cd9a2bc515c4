/*
 * Handler signature for FormatSize; the handler must set Size before returning.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DDTPickerEvents_FormatSizeEventHandler([In] string CallbackField, out short Size);
}
