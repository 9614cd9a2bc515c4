/*
 * Key-down handler type; e.keyCode is written back after the handlers return.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_KeyDownEventHandler(object sender, DDTPickerEvents_KeyDownEvent e);
}
