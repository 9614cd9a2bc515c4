namespace DirectAnimation
{
    /// <summary>
    /// DATransform2's interface: the shared behavior members and Inverse.
    /// </summary>
    public interface IDATransform2 : IDABehavior
    {
        IDATransform2 Inverse();
    }
}
