namespace DirectAnimation
{
    /// <summary>
    /// The members every behavior class of this library shares (DATuple, DAString, DATransform2,
    /// DATransform3, DAArray); the classes carry the dispatch ids and marshaling. Its interface id
    /// is not known here.
    /// </summary>
    public interface IDABehavior
    {
        string GetClassName();

        void Init(IDABehavior toBvr);

        IDABehavior Importance(double relativeImportance);

        IDABehavior RunOnce();

        IDABehavior SubstituteTime(IDANumber xform);

        void SwitchTo(IDABehavior SwitchTo);

        void SwitchToNumber(double numToSwitchTo);

        void SwitchToString(string strToSwitchTo);

        IDABehavior Hook(IDABvrHook notifier);

        IDABehavior Duration(double Duration);

        IDABehavior DurationAnim(IDANumber Duration);

        IDABehavior Repeat(int count);

        IDABehavior RepeatForever();

        bool IsReady(bool bBlock);
    }
}
