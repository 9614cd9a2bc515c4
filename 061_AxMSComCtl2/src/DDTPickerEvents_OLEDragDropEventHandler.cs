/*
 * Drop handler type; all six fields of e return to the caller.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_OLEDragDropEventHandler(object sender, DDTPickerEvents_OLEDragDropEvent e);
}
