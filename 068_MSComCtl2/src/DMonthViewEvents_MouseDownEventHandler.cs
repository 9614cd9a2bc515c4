/*
 * Handler type for MouseDown; Button, Shift, X and Y all pass by value.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DMonthViewEvents_MouseDownEventHandler(short Button, short Shift, int X, int Y);
}
