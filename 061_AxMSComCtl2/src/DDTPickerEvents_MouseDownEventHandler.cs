/*
 * Mouse-down handler type; the multicaster reads nothing back from e.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_MouseDownEventHandler(object sender, DDTPickerEvents_MouseDownEvent e);
}
