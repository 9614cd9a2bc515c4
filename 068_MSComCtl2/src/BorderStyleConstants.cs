/*
 * No-border or fixed single border codes, implicitly numbered 0 and 1.
 */
using System;
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [Guid("79311d2e-87c0-11d1-8be3-0000f8754da1")]
    public enum BorderStyleConstants
    {
        cc2None,
        cc2FixedSingle,
    }
}
