/*
 * Mouse-up handler type taking the sender and its button, shift and position argument.
 */
namespace AxMSComCtl2
{
    public delegate void DAnimationEvents_MouseUpEventHandler(object sender, DAnimationEvents_MouseUpEvent e);
}
