/*
 * Handler type for drag feedback, taking the sender and its argument object.
 */
namespace AxMSComCtl2
{
    public delegate void DAnimationEvents_OLEGiveFeedbackEventHandler(object sender, DAnimationEvents_OLEGiveFeedbackEvent e);
}
