/*
 * Handler for OLESetData. Data and DataFormat are passed by reference, so changes return.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DDTPickerEvents_OLESetDataEventHandler([In, Out] ref IVBDataObject Data, [In, Out] ref short DataFormat);
}
