/*
 * Extends the earlier command interface with Cancel while repeating its members with the same
 * DispIds and signatures. COM interop lays out an imported interface's slots only from the members
 * that interface declares itself. The three repeated methods followed by Cancel must therefore
 * keep this order, and reordering them would send calls to the wrong method.
 */
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ADODB
{
  [DefaultMember("Parameters")]
  [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
  [Guid("0000054E-0000-0010-8000-00AA006D2EA4")]
  [ComImport]
  public interface Command25 : Command15
  {
    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [DispId(1)]
    [SpecialName]
    void let_ActiveConnection([MarshalAs(UnmanagedType.Struct), In] object ppvObject);

    [DispId(5)]
    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [return: MarshalAs(UnmanagedType.Interface)]
    _Recordset Execute([MarshalAs(UnmanagedType.Struct), Optional, Out] out object RecordsAffected, [MarshalAs(UnmanagedType.Struct), In, Optional] ref object Parameters, [In] int Options = -1);

    [DispId(6)]
    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [return: MarshalAs(UnmanagedType.Interface)]
    _Parameter CreateParameter([MarshalAs(UnmanagedType.BStr), In, Optional, DefaultParameterValue("")] string Name, [Optional, DefaultParameterValue(DataTypeEnum.adEmpty), In] DataTypeEnum Type, [In, Optional, DefaultParameterValue(ParameterDirectionEnum.adParamInput)] ParameterDirectionEnum Direction, [Optional, DefaultParameterValue(0), In, ComAliasName("ADODB.ADO_LONGPTR")] int Size, [MarshalAs(UnmanagedType.Struct), Optional, In] object Value);

    /// <summary>
    /// Cancel is the only member that Command15 lacks, and it uses DispId 10, the same id the class
    /// gives it.
    /// </summary>
    [DispId(10)]
    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    void Cancel();
  }
}
