/*
 * Handler type whose e.effect the multicaster copies back to the caller.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_OLECompleteDragEventHandler(object sender, DDTPickerEvents_OLECompleteDragEvent e);
}
