/*
 * Drop handler type; handlers may edit the data, effect, buttons or position in e.
 */
namespace AxMSComCtl2
{
    public delegate void DAnimationEvents_OLEDragDropEventHandler(object sender, DAnimationEvents_OLEDragDropEvent e);
}
