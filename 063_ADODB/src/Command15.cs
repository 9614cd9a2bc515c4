/*
 * Declares the hidden dual COM interface with the command members the class also exposes: setting
 * the connection, running the command for a recordset and building a parameter. Every method is an
 * extern stub whose call the runtime marshals to the underlying COM object, so the declaration
 * order and DispId values must match the COM type.
 */
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ADODB
{
  [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
  [Guid("00000508-0000-0010-8000-00AA006D2EA4")]
  [DefaultMember("Parameters")]
  [ComImport]
  public interface Command15 : _ADO
  {
    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [DispId(1)]
    [SpecialName]
    void let_ActiveConnection([MarshalAs(UnmanagedType.Struct), In] object ppvObject);

    [DispId(5)]
    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [return: MarshalAs(UnmanagedType.Interface)]
    _Recordset Execute([MarshalAs(UnmanagedType.Struct), Optional, Out] out object RecordsAffected, [MarshalAs(UnmanagedType.Struct), In, Optional] ref object Parameters, [In] int Options = -1);

    /// <summary>
    /// Arguments left out take their declared defaults: an empty name, adEmpty type, input
    /// direction and size 0. Size is an int aliased to the type library's ADO_LONGPTR.
    /// </summary>
    [DispId(6)]
    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [return: MarshalAs(UnmanagedType.Interface)]
    _Parameter CreateParameter([MarshalAs(UnmanagedType.BStr), In, Optional, DefaultParameterValue("")] string Name, [In, Optional, DefaultParameterValue(DataTypeEnum.adEmpty)] DataTypeEnum Type, [In, Optional, DefaultParameterValue(ParameterDirectionEnum.adParamInput)] ParameterDirectionEnum Direction, [In, ComAliasName("ADODB.ADO_LONGPTR"), DefaultParameterValue(0), Optional] int Size, [MarshalAs(UnmanagedType.Struct), In, Optional] object Value);
  }
}
