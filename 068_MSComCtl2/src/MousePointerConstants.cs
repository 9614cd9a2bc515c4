namespace MSComCtl2
{
    /// <summary>
    /// The type of AxDTPicker.MousePointer. Its values belong to the control; no code here names
    /// one, so none is listed.
    /// </summary>
    public enum MousePointerConstants
    {
    }
}
