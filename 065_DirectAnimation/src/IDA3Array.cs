namespace DirectAnimation
{
    /// <summary>
    /// DAArray's interface: the shared behavior members and the array members DAArray lists.
    /// </summary>
    public interface IDA3Array : IDABehavior
    {
        IDABehavior NthAnim(IDANumber index_0);

        IDANumber Length();

        int AddElement(IDABehavior b_0, uint flag_1);

        void RemoveElement(int i_0);

        void SetElement(int index, IDABehavior b, int flag);

        IDABehavior GetElement(int index);
    }
}
