/*
 * Drag-over handler type; e adds the drag state to the drop fields.
 */
namespace AxMSComCtl2
{
    public delegate void DAnimationEvents_OLEDragOverEventHandler(object sender, DAnimationEvents_OLEDragOverEvent e);
}
