/*
 * Declares the hidden dual COM connection interface for opening and closing a connection, running
 * text commands for a recordset, transaction calls and schema queries. Each extern member is
 * forwarded by the runtime to the COM object, with strings sent as BSTRs and optional values as
 * VARIANTs.
 */
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ADODB
{
  [Guid("00000515-0000-0010-8000-00AA006D2EA4")]
  [DefaultMember("ConnectionString")]
  [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
  [ComImport]
  public interface Connection15 : _ADO
  {
    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [DispId(5)]
    void Close();

    /// <summary>
    /// Options defaults to -1, the adCmdUnspecified value, and RecordsAffected comes back as an out
    /// VARIANT.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [DispId(6)]
    [return: MarshalAs(UnmanagedType.Interface)]
    _Recordset Execute([MarshalAs(UnmanagedType.BStr), In] string CommandText, [MarshalAs(UnmanagedType.Struct), Optional, Out] out object RecordsAffected, [In] int Options = -1);

    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [DispId(7)]
    int BeginTrans();

    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [DispId(8)]
    void CommitTrans();

    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [DispId(9)]
    void RollbackTrans();

    /// <summary>
    /// Empty strings, plus -1 for Options (the adConnectUnspecified value), are used for any
    /// arguments the caller leaves out.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [DispId(10)]
    void Open([MarshalAs(UnmanagedType.BStr), In] string ConnectionString = "", [In, MarshalAs(UnmanagedType.BStr)] string UserID = "", [MarshalAs(UnmanagedType.BStr), In] string Password = "", [In] int Options = -1);

    /// <summary>
    /// Restrictions and SchemaID are optional VARIANTs, so a schema can be requested with only its
    /// SchemaEnum value.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
    [return: MarshalAs(UnmanagedType.Interface)]
    [DispId(19)]
    _Recordset OpenSchema([In] SchemaEnum Schema, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Restrictions, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SchemaID);
  }
}
