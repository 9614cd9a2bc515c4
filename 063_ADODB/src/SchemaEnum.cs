namespace ADODB
{
  /// <summary>
  /// Which schema Connection15.OpenSchema reads.
  /// </summary>
  public enum SchemaEnum
  {
  }
}
