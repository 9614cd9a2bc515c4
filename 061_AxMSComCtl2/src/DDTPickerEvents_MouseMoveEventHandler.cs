/*
 * Mouse-move handler type, raised with the wrapper as sender and the coordinates in e.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_MouseMoveEventHandler(object sender, DDTPickerEvents_MouseMoveEvent e);
}
