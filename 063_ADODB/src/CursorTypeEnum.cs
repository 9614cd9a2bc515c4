namespace ADODB
{
  public enum CursorTypeEnum
  {
    /// <summary>
    /// The default of Recordset.Open.
    /// </summary>
    adOpenForwardOnly = 0,
    adOpenDynamic = 2,
  }
}
