/*
 * Set-data handler type, given the sender and its argument object.
 */
namespace AxMSComCtl2
{
    public delegate void DUpDownEvents_OLESetDataEventHandler(object sender, DUpDownEvents_OLESetDataEvent e);
}
