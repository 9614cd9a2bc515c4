/*
 * Holds a give-feedback event's effect and default-cursor flag, both public so handlers can change
 * them.
 */
namespace AxMSComCtl2
{
    public class DUpDownEvents_OLEGiveFeedbackEvent
    {
        public int effect;
        public bool defaultCursors;

        public DUpDownEvents_OLEGiveFeedbackEvent(int effect, bool defaultCursors)
        {
            this.effect = effect;
            this.defaultCursors = defaultCursors;
        }
    }
}
