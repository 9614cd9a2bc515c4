/*
 * Complete-drag handler type, given the sender and its argument object.
 */
namespace AxMSComCtl2
{
    public delegate void DUpDownEvents_OLECompleteDragEventHandler(object sender, DUpDownEvents_OLECompleteDragEvent e);
}
