/*
 * Transparent or opaque background codes; member order sets their values, 0 then 1.
 */
using System;
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [Guid("b09de712-87c1-11d1-8be3-0000f8754da1")]
    public enum BackStyleConstants
    {
        cc2BackstyleTransparent,
        cc2BackstyleOpaque,
    }
}
