namespace MSComCtl2
{
    /// <summary>
    /// The type of AxDTPicker.Format. Its values belong to the control; no code here names
    /// one, so none is listed.
    /// </summary>
    public enum FormatConstants
    {
    }
}
