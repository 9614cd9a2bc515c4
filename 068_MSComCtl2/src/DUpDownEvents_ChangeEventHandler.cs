/*
 * Handler delegate with no arguments, kept out of COM type export by ComVisible(false).
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DUpDownEvents_ChangeEventHandler();
}
