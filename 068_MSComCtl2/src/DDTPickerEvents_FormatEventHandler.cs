/*
 * Handler signature for the picker's Format event; it must set FormattedString.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DDTPickerEvents_FormatEventHandler(
        [In] string CallbackField,
        out string FormattedString);
}
