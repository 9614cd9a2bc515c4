namespace AxMSComCtl2
{
    /// <summary>
    /// Data, effect, buttons and position of a drop; the multicaster copies every field back to the control.
    /// </summary>
    public class DAnimationEvents_OLEDragDropEvent
    {
        public MSComCtl2.IVBDataObject data;
        public int effect;
        public short button;
        public short shift;
        public float x;
        public float y;

        public DAnimationEvents_OLEDragDropEvent(MSComCtl2.IVBDataObject data, int effect, short button, short shift, float x, float y)
        {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
}
