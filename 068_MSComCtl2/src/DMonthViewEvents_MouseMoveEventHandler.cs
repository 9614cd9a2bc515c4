/*
 * Handler type for MouseMove; Button, Shift, X and Y all pass by value.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DMonthViewEvents_MouseMoveEventHandler(short Button, short Shift, int X, int Y);
}
