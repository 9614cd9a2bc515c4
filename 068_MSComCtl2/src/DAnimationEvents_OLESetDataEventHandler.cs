/*
 * Handler signature for OLESetData; Data and DataFormat both pass by reference.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DAnimationEvents_OLESetDataEventHandler([In, Out] ref IVBDataObject Data, [In, Out] ref short DataFormat);
}
