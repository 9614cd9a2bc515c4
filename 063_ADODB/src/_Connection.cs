namespace ADODB
{
  /// <summary>
  /// The interface of the Connection class, handed to the connection events.
  /// </summary>
  public interface _Connection
  {
  }
}
