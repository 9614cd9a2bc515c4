namespace ADODB
{
  /// <summary>
  /// The error an event reports.
  /// </summary>
  public interface Error
  {
  }
}
