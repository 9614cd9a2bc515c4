/*
 * Key-press handler type; e.keyAscii is written back to the picker's argument.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_KeyPressEventHandler(object sender, DDTPickerEvents_KeyPressEvent e);
}
