namespace ADODB
{
  /// <summary>
  /// Why a recordset event was raised.
  /// </summary>
  public enum EventReasonEnum
  {
  }
}
