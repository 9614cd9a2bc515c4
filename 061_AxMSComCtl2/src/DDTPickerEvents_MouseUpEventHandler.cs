/*
 * Mouse-up handler type; changes to e are discarded after raising.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_MouseUpEventHandler(object sender, DDTPickerEvents_MouseUpEvent e);
}
