namespace DirectAnimation
{
    /// <summary>
    /// DATransform3's interface: the shared behavior members, Inverse and ParallelTransform2.
    /// </summary>
    public interface IDATransform3 : IDABehavior
    {
        IDATransform3 Inverse();

        IDATransform2 ParallelTransform2();
    }
}
