namespace DirectAnimation
{
    /// <summary>
    /// A number behavior, as the behavior classes take and return it; nothing here calls a member
    /// of it.
    /// </summary>
    public interface IDANumber
    {
    }
}
