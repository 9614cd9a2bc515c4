/*
 * Key-up handler type; e.keyCode goes back to the caller, but shift does not.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_KeyUpEventHandler(object sender, DDTPickerEvents_KeyUpEvent e);
}
