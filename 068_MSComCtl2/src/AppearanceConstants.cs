/*
 * Flat or 3D appearance codes; implicit values 0 and 1 follow member order.
 */
using System;
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [Guid("79311d2d-87c0-11d1-8be3-0000f8754da1")]
    public enum AppearanceConstants
    {
        cc2Flat,
        cc23D,
    }
}
