namespace ADODB
{
  /// <summary>
  /// The interface of the Command class, handed to the connection events.
  /// </summary>
  public interface _Command
  {
  }
}
