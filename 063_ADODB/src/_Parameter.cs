namespace ADODB
{
  /// <summary>
  /// What Command.CreateParameter returns.
  /// </summary>
  public interface _Parameter
  {
  }
}
