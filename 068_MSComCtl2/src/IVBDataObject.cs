namespace MSComCtl2
{
    /// <summary>
    /// The data object the OLE drag events pass; nothing here calls a member of it.
    /// </summary>
    public interface IVBDataObject
    {
    }
}
