/*
 * Mouse-move handler type receiving the button, shift and integer coordinates in e.
 */
namespace AxMSComCtl2
{
    public delegate void DUpDownEvents_MouseMoveEventHandler(object sender, DUpDownEvents_MouseMoveEvent e);
}
