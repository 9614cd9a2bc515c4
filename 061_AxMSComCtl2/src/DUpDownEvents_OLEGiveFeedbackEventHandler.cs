/*
 * Feedback handler type, given the sender and its argument object.
 */
namespace AxMSComCtl2
{
    public delegate void DUpDownEvents_OLEGiveFeedbackEventHandler(object sender, DUpDownEvents_OLEGiveFeedbackEvent e);
}
