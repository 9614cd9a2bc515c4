/*
 * Arrow selection codes for COM, numbered 0 to 2 by member order.
 */
using System;
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [Guid("fe387536-44a3-11d1-b5b7-0000c09000c4")]
    public enum ArrowsConstants
    {
        cc2Both,
        cc2LeftUp,
        cc2RightDown,
    }
}
