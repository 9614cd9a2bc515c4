/*
 * Handler type receiving the sender and a DAnimationEvents_MouseDownEvent argument.
 */
namespace AxMSComCtl2
{
    public delegate void DAnimationEvents_MouseDownEventHandler(object sender, DAnimationEvents_MouseDownEvent e);
}
