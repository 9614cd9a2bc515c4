/*
 * Feedback handler type; e.effect and e.defaultCursors are copied back.
 */
namespace AxMSComCtl2
{
    public delegate void DDTPickerEvents_OLEGiveFeedbackEventHandler(object sender, DDTPickerEvents_OLEGiveFeedbackEvent e);
}
