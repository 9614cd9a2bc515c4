/*
 * FormatSize handlers set e.size; the multicaster returns it as the out value.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_FormatSizeEventHandler(object sender, DDTPickerEvents_FormatSizeEvent e);
}
