namespace AxMSComCtl2
{
    /// <summary>
    /// As the drop argument, plus the drag state; every field goes back to the control.
    /// </summary>
    public class DUpDownEvents_OLEDragOverEvent
    {
        public MSComCtl2.IVBDataObject data;
        public int effect;
        public short button;
        public short shift;
        public float x;
        public float y;
        public short state;

        public DUpDownEvents_OLEDragOverEvent(MSComCtl2.IVBDataObject data, int effect, short button, short shift, float x, float y, short state)
        {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
            this.state = state;
        }
    }
}
