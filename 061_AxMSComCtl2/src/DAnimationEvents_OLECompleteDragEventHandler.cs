/*
 * Handler type for completed drags, given the sender and its argument object.
 */
namespace AxMSComCtl2
{
    public delegate void DAnimationEvents_OLECompleteDragEventHandler(object sender, DAnimationEvents_OLECompleteDragEvent e);
}
