/*
 * Handler type for mouse moves; the argument carries button, shift and position.
 */
namespace AxMSComCtl2
{
    public delegate void DAnimationEvents_MouseMoveEventHandler(object sender, DAnimationEvents_MouseMoveEvent e);
}
