namespace DirectAnimation
{
    /// <summary>
    /// DAString's interface: the shared behavior members, Extract and AnimateProperty.
    /// </summary>
    public interface IDAString : IDABehavior
    {
        string Extract();

        IDAString AnimateProperty(string propertyPath_0, string scriptingLanguage_1, bool invokeAsMethod_2, double minUpdateInterval_3);
    }
}
