namespace AxMSComCtl2
{
    /// <summary>
    /// Button, shift state and position; the control does not read them back.
    /// </summary>
    public class DUpDownEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public DUpDownEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
}
