/*
 * Drag-over handler type; e also holds the drag state.
 */
namespace AxMSComCtl2
{
    public delegate void DUpDownEvents_OLEDragOverEventHandler(object sender, DUpDownEvents_OLEDragOverEvent e);
}
