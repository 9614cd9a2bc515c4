/*
 * Lists the command kinds. Each named value is a single bit, except the hidden unspecified value
 * -1, which matches the Options default of the Execute methods.
 */
using System.Runtime.InteropServices;

namespace ADODB
{
  [Guid("0000052E-0000-0010-8000-00AA006D2EA4")]
  public enum CommandTypeEnum
  {
    [TypeLibVar(TypeLibVarFlags.FHidden)] adCmdUnspecified = -1, // 0xFFFFFFFF
    adCmdUnknown = 8,
    adCmdText = 1,
    adCmdTable = 2,
    adCmdStoredProc = 4,
    adCmdFile = 256, // 0x00000100
    adCmdTableDirect = 512, // 0x00000200
  }
}
