namespace ADODB
{
  public enum EditModeEnum
  {
    adEditNone = 0,
    /// <summary>
    /// A row added by AddNew is not yet written by Update.
    /// </summary>
    adEditAdd = 2,
  }
}
