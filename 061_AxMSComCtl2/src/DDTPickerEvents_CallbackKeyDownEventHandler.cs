/*
 * Handler type; the multicaster returns e.callbackDate to the picker afterwards.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_CallbackKeyDownEventHandler(object sender, DDTPickerEvents_CallbackKeyDownEvent e);
}
