/*
 * Start-drag handler type; e.data and e.allowedEffects are copied back.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_OLEStartDragEventHandler(object sender, DDTPickerEvents_OLEStartDragEvent e);
}
