/*
 * Format handlers set e.formattedString, which the multicaster returns as the out value.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_FormatEventHandler(object sender, DDTPickerEvents_FormatEvent e);
}
