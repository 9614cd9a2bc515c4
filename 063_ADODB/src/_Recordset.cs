namespace ADODB
{
  /// <summary>
  /// The interface of the Recordset class, handed to the connection and recordset events.
  /// </summary>
  public interface _Recordset
  {
  }
}
