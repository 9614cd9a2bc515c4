/*
 * A data type enumeration whose only member, adEmpty, is zero.
 */
namespace ADODB
{
  public enum DataTypeEnum
  {
    adEmpty = 0,
  }
}
