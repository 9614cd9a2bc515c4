namespace DirectAnimation
{
    /// <summary>
    /// DATuple's interface: the shared behavior members and Nth.
    /// </summary>
    public interface IDATuple : IDABehavior
    {
        IDABehavior Nth(int index_0);
    }
}
