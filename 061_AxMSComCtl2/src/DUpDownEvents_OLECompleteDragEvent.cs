/*
 * Mutable holder for the effect value of an OLE complete-drag event.
 */
namespace AxMSComCtl2
{
    public class DUpDownEvents_OLECompleteDragEvent
    {
        public int effect;

        public DUpDownEvents_OLECompleteDragEvent(int effect)
        {
            this.effect = effect;
        }
    }
}
