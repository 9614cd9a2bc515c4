/*
 * Holds the data object and allowed effects when a drag starts; handlers may change both before
 * they are copied back.
 */
namespace AxMSComCtl2
{
    public class DUpDownEvents_OLEStartDragEvent
    {
        public MSComCtl2.IVBDataObject data;
        public int allowedEffects;

        public DUpDownEvents_OLEStartDragEvent(MSComCtl2.IVBDataObject data, int allowedEffects)
        {
            this.data = data;
            this.allowedEffects = allowedEffects;
        }
    }
}
