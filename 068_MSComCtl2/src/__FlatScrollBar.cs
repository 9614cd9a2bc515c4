namespace MSComCtl2
{
    /// <summary>
    /// The control's default interface, as the FlatScrollBar class lists it. Nothing here calls a
    /// member of it.
    /// </summary>
    public interface __FlatScrollBar
    {
    }
}
