namespace DirectAnimation
{
    /// <summary>
    /// The windowed viewer control's default interface: the same event accessors as
    /// __DAViewerControl, which DAViewerControlWindowed overrides.
    /// </summary>
    public abstract class __DAViewerControlWindowed : __DAViewerControl
    {
    }
}
