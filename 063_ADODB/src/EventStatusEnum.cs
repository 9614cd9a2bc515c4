namespace ADODB
{
  /// <summary>
  /// The status an event handler gets and may change.
  /// </summary>
  public enum EventStatusEnum
  {
  }
}
