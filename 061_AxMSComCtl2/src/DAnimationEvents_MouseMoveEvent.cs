namespace AxMSComCtl2
{
    /// <summary>
    /// Button, shift state and position; the control does not read them back.
    /// </summary>
    public class DAnimationEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public DAnimationEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
}
