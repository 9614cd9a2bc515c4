/*
 * Declares the COM interop surface for a set of ADO constants and construction interfaces. The
 * enums give named integer values for recordset property settings, and the interfaces get or set
 * raw IUnknown pointers held by command, connection, record, recordset and stream objects. None of
 * these members has a managed body: calls on the ComImport interfaces go straight to the COM
 * object's table of methods, so member order and marshalling attributes define the binary
 * contract.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using Microsoft.Win32;

#pragma warning disable 1591
namespace ADODB
{
	/// <summary>
	/// Priorities run from 1 (lowest) to 5 (highest) with no zero member, so a default-initialized
	/// variable of this type holds a value that matches no name.
	/// </summary>
	[Guid("0000054B-0000-0010-8000-00AA006D2EA4")]
	public enum ADCPROP_ASYNCTHREADPRIORITY_ENUM
	{
		adPriorityLowest = 1,
		adPriorityBelowNormal = 2,
		adPriorityNormal = 3,
		adPriorityAboveNormal = 4,
		adPriorityHighest = 5,
	}

	[Guid("00000554-0000-0010-8000-00AA006D2EA4")]
	public enum ADCPROP_AUTORECALC_ENUM
	{
		adRecalcUpFront = 0,
		adRecalcAlways = 1,
	}

	[Guid("0000054A-0000-0010-8000-00AA006D2EA4")]
	public enum ADCPROP_UPDATECRITERIA_ENUM
	{
		adCriteriaKey = 0,
		adCriteriaAllCols = 1,
		adCriteriaUpdCols = 2,
		adCriteriaTimeStamp = 3,
	}

	/// <summary>
	/// The nonzero members are single bits that can be OR-ed together, so this enum acts as a set
	/// of flags.
	/// </summary>
	[Guid("00000553-0000-0010-8000-00AA006D2EA4")]
	public enum ADCPROP_UPDATERESYNC_ENUM
	{
		adResyncNone = 0,
		adResyncAutoIncrement = 1,
		adResyncConflicts = 2,
		adResyncUpdates = 4,
		adResyncInserts = 8,
		/// <summary>
		/// 15 is 1 | 2 | 4 | 8, every other flag combined.
		/// </summary>
		adResyncAll = 15,
	}

	/// <summary>
	/// Declared IUnknown-based, so callers reach members by slot position, not by dispatch id;
	/// reordering or inserting members would call the wrong COM method.
	/// </summary>
	[ComImport]
	[Guid("00000517-0000-0010-8000-00AA006D2EA4")]
	[TypeLibType(TypeLibTypeFlags.FRestricted)]
	[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	public interface ADOCommandConstruction
	{
		[DispId(0x60010000)]
		object OLEDBCommand
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.IUnknown)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[param: In, MarshalAs(UnmanagedType.IUnknown)]
			set;
		}
	}

	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FRestricted)]
	[Guid("00000551-0000-0010-8000-00AA006D2EA4")]
	[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	public interface ADOConnectionConstruction : ADOConnectionConstruction15
	{
		[DispId(0x60010000)]
		new object DSO
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.IUnknown)]
			get;
		}
		[DispId(0x60010001)]
		new object Session
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.IUnknown)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		new void WrapDSOandSession([In, MarshalAs(UnmanagedType.IUnknown)] object pDSO, [In, MarshalAs(UnmanagedType.IUnknown)] object pSession);
	}

	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FRestricted)]
	[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	[Guid("00000516-0000-0010-8000-00AA006D2EA4")]
	public interface ADOConnectionConstruction15
	{
		[DispId(0x60010000)]
		object DSO
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.IUnknown)]
			get;
		}
		[DispId(0x60010001)]
		object Session
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.IUnknown)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		void WrapDSOandSession([In, MarshalAs(UnmanagedType.IUnknown)] object pDSO, [In, MarshalAs(UnmanagedType.IUnknown)] object pSession);
	}

	/// <summary>
	/// FDispatchable with no InterfaceType attribute leaves the default dual layout, so members are
	/// reachable both by slot and through IDispatch.
	/// </summary>
	[ComImport]
	[Guid("00000567-0000-0010-8000-00AA006D2EA4")]
	[TypeLibType(TypeLibTypeFlags.FRestricted | TypeLibTypeFlags.FDispatchable)]
	public interface ADORecordConstruction
	{
		[DispId(0x60020000)]
		object Row
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.IUnknown)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[param: In, MarshalAs(UnmanagedType.IUnknown)]
			set;
		}
		/// <summary>
		/// Only a setter is declared: a parent row can be handed in but not read back through this
		/// interface.
		/// </summary>
		[DispId(0x60020002)]
		object ParentRow
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[param: In, MarshalAs(UnmanagedType.IUnknown)]
			set;
		}
	}

	[ComImport]
	[Guid("00000283-0000-0010-8000-00AA006D2EA4")]
	[TypeLibType(TypeLibTypeFlags.FRestricted | TypeLibTypeFlags.FDispatchable)]
	public interface ADORecordsetConstruction
	{
		[DispId(0x60020000)]
		object Rowset
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.IUnknown)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[param: In, MarshalAs(UnmanagedType.IUnknown)]
			set;
		}
		/// <summary>
		/// Declared as a 32-bit int while aliased to ADO_LONGPTR in the type library.
		/// </summary>
		[DispId(0x60020002)]
		[ComAliasName("ADODB.ADO_LONGPTR")]
		int Chapter
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: ComAliasName("ADODB.ADO_LONGPTR")]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[param: In, ComAliasName("ADODB.ADO_LONGPTR")]
			set;
		}
		[DispId(0x60020004)]
		object RowPosition
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.IUnknown)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[param: In, MarshalAs(UnmanagedType.IUnknown)]
			set;
		}
	}

	[ComImport]
	[Guid("00000568-0000-0010-8000-00AA006D2EA4")]
	[TypeLibType(TypeLibTypeFlags.FRestricted | TypeLibTypeFlags.FDispatchable)]
	public interface ADOStreamConstruction
	{
		[DispId(0x60020000)]
		object Stream
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.IUnknown)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[param: In, MarshalAs(UnmanagedType.IUnknown)]
			set;
		}
	}

	[Guid("00000543-0000-0010-8000-00AA006D2EA4")]
	public enum AffectEnum
	{
		adAffectCurrent = 1,
		adAffectGroup = 2,
		/// <summary>
		/// FHidden keeps this member out of type library browsers, though code can still pass the
		/// value 3.
		/// </summary>
		[TypeLibVar(TypeLibVarFlags.FHidden)]
		adAffectAll = 3,
		adAffectAllChapters = 4,
	}

	/// <summary>
	/// Carries no Guid attribute, unlike the other enums here, so no type library identity is bound
	/// to it.
	/// </summary>
	public enum BookmarkEnum
	{
		adBookmarkCurrent = 0,
		adBookmarkFirst = 1,
		adBookmarkLast = 2,
	}
}
#pragma warning restore 1591
