/*
 * Clipboard format codes for COM callers; every value is set explicitly, so the numbers, not
 * member order, carry meaning.
 */
using System;
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [Guid("d8898462-742f-11cf-8aea-00aa00c00905")]
    public enum ClipBoardConstants
    {
        cc2CFText = 1,
        cc2CFBitmap = 2,
        cc2CFMetafile = 3,
        cc2CFDIB = 8,
        cc2CFPalette = 9,
        cc2CFEMetafile = 14,
        cc2CFFiles = 15,
        cc2CFRTF = -16639,
    }
}
