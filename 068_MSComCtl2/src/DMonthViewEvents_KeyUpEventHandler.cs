/*
 * Handler type for KeyUp; KeyCode is by reference and can be changed, but Shift cannot.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DMonthViewEvents_KeyUpEventHandler(ref short KeyCode, short Shift);
}
