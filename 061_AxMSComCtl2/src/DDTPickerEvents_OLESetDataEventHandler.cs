/*
 * Set-data handler type; e.data and e.dataFormat are copied back.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_OLESetDataEventHandler(object sender, DDTPickerEvents_OLESetDataEvent e);
}
