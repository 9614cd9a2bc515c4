/*
 * Handler type for DateDblClick; it receives the double-clicked date by value.
 */
using System;
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DMonthViewEvents_DateDblClickEventHandler(DateTime DateClicked);
}
