/*
 * Drag-over handler type; all seven fields of e, state included, return to the caller.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_OLEDragOverEventHandler(object sender, DDTPickerEvents_OLEDragOverEvent e);
}
