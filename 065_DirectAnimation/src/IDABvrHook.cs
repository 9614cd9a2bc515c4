namespace DirectAnimation
{
    /// <summary>
    /// The notifier that IDABehavior.Hook hands to the engine; nothing here calls a member of it.
    /// </summary>
    public interface IDABvrHook
    {
    }
}
