namespace ADODB
{
  /// <summary>
  /// Base of the Command15 and Connection15 interfaces; no member of it is used.
  /// </summary>
  public interface _ADO
  {
  }
}
