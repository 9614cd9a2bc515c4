/*
 * Lists comparison results with implicit values counted from 0, so adCompareNotComparable is 4.
 */
using System.Runtime.InteropServices;

namespace ADODB
{
  [Guid("00000545-0000-0010-8000-00AA006D2EA4")]
  public enum CompareEnum
  {
    adCompareLessThan,
    adCompareEqual,
    adCompareGreaterThan,
    adCompareNotEqual,
    adCompareNotComparable,
  }
}
