/*
 * Left and right alignment codes for COM, explicitly fixed at 0 and 1.
 */
using System;
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [Guid("603c7e7c-87c2-11d1-8be3-0000f8754da1")]
    public enum AlignmentConstants
    {
        cc2AlignmentLeft = 0,
        cc2AlignmentRight = 1
    }
}
