using System;
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    /// <summary>
    /// cancel is out, as the sink helper passes it: every handler must assign it.
    /// </summary>
    [ComVisible(false)]
    public delegate void DMonthViewEvents_SelChangeEventHandler(DateTime StartDate, DateTime EndDate, out bool cancel);
}
