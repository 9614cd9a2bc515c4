/*
 * Mouse-up handler type taking the sender and a DUpDownEvents_MouseUpEvent.
 */
namespace AxMSComCtl2
{
    public delegate void DUpDownEvents_MouseUpEventHandler(object sender, DUpDownEvents_MouseUpEvent e);
}
