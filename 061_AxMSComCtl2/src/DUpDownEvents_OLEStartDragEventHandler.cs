/*
 * Start-drag handler type, given the sender and its argument object.
 */
namespace AxMSComCtl2
{
    public delegate void DUpDownEvents_OLEStartDragEventHandler(object sender, DUpDownEvents_OLEStartDragEvent e);
}
