/*
 * Handler type for start-drag events, given the sender and its argument object.
 */
namespace AxMSComCtl2
{
    public delegate void DAnimationEvents_OLEStartDragEventHandler(object sender, DAnimationEvents_OLEStartDragEvent e);
}
