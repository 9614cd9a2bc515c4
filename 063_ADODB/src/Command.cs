/*
 * Declares the creatable COM command object as a managed class whose members have no managed
 * bodies. The runtime forwards each call through interop to the COM object created from the class
 * Guid. Arguments cross as VARIANTs (MarshalAs Struct) or BSTRs, and the DispId values fix how
 * late-bound callers reach each member.
 */
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ADODB
{
  [ClassInterface(ClassInterfaceType.None)]
  [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed)]
  [DefaultMember("Parameters")]
  [Guid("00000507-0000-0010-8000-00AA006D2EA4")]
  [ComImport]
  public class Command : _Command
  {
    /// <summary>
    /// Assigns the connection by value as a COM let-style setter, which is why it carries
    /// SpecialName; the argument is passed as a VARIANT.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [DispId(1)]
    [SpecialName]
    public virtual extern void let_ActiveConnection([MarshalAs(UnmanagedType.Struct), In] object ppvObject);

    /// <summary>
    /// Options defaults to -1, the value of adCmdUnspecified; RecordsAffected is an out VARIANT set
    /// by the COM call.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [DispId(5)]
    [return: MarshalAs(UnmanagedType.Interface)]
    public virtual extern _Recordset Execute([MarshalAs(UnmanagedType.Struct), Optional, Out] out object RecordsAffected, [MarshalAs(UnmanagedType.Struct), In, Optional] ref object Parameters, [In] int Options = -1);

    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [return: MarshalAs(UnmanagedType.Interface)]
    [DispId(6)]
    public virtual extern _Parameter CreateParameter([MarshalAs(UnmanagedType.BStr), In, Optional, DefaultParameterValue("")] string Name, [In, Optional, DefaultParameterValue(DataTypeEnum.adEmpty)] DataTypeEnum Type, [In, Optional, DefaultParameterValue(ParameterDirectionEnum.adParamInput)] ParameterDirectionEnum Direction, [In, ComAliasName("ADODB.ADO_LONGPTR"), Optional, DefaultParameterValue(0)] int Size, [MarshalAs(UnmanagedType.Struct), In, Optional] object Value);

    [DispId(10)]
    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    public virtual extern void Cancel();
  }
}
