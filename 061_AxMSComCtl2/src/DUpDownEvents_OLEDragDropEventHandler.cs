/*
 * Drop handler type; e carries the data, effect, buttons and float coordinates.
 */
namespace AxMSComCtl2
{
    public delegate void DUpDownEvents_OLEDragDropEventHandler(object sender, DUpDownEvents_OLEDragDropEvent e);
}
