namespace MSComCtl2
{
    /// <summary>
    /// The control's default interface, as the Animation class lists it. Nothing here calls a
    /// member of it; the wrapper reaches the control's properties through IAnimation.
    /// </summary>
    public interface __Animation
    {
    }
}
