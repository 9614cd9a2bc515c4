/*
 * Lists connect options: -1 is the hidden unspecified value matching the Options default of Open,
 * and 16 is adAsyncConnect.
 */
using System.Runtime.InteropServices;

namespace ADODB
{
  [Guid("00000541-0000-0010-8000-00AA006D2EA4")]
  public enum ConnectOptionEnum
  {
    [TypeLibVar(TypeLibVarFlags.FHidden)] adConnectUnspecified = -1, // 0xFFFFFFFF
    adAsyncConnect = 16, // 0x00000010
  }
}
