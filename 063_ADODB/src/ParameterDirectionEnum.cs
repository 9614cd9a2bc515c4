/*
 * Parameter directions; adParamInput, valued 1, is the only member.
 */
namespace ADODB
{
  public enum ParameterDirectionEnum
  {
    adParamInput = 1,
  }
}
