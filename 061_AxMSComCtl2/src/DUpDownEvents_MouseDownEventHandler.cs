/*
 * Handler type for the DUpDownEvents mouse-down argument and its sender.
 */
namespace AxMSComCtl2
{
    public delegate void DUpDownEvents_MouseDownEventHandler(object sender, DUpDownEvents_MouseDownEvent e);
}
