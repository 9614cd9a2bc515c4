namespace MSComCtl2
{
    /// <summary>
    /// The control's default interface, as the MonthView class lists it. Nothing here calls a
    /// member of it.
    /// </summary>
    public interface __MonthView
    {
    }
}
