/*
 * Declares COM interop definitions for the ActiveMovie control's dispatch events: two
 * IDispatch-only interfaces imported by IID, a two-value display-mode enum, and a set of delegates
 * hidden from COM. DActiveMovieEvents2 repeats every method and DispId of DActiveMovieEvents and
 * adds three more, so both describe the same core notifications. Because both interfaces are
 * InterfaceIsIDispatch, a call reaches a method through IDispatch::Invoke by its DispId, not by
 * vtable slot, so the DispId values must match the control while declaration order does not
 * matter. Each delegate's signature mirrors one DActiveMovieEvents2 method, with the by-ref
 * parameters kept as ref.
 */
namespace AMovie
{
using System.Runtime.InteropServices;

	/// <summary>
	/// Interface DActiveMovieEvents
	/// Supports Dispatch.
	/// </summary>
	/// <remarks>
	/// The IID for this interface is {05589FA3-C356-11CE-BF01-00AA0055595A}.
	/// </remarks>
	[ComImport, Guid("05589FA3-C356-11CE-BF01-00AA0055595A"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
	public interface DActiveMovieEvents
	{
		/// <summary>
		/// DispIds 1, 2, 3 and 50 are specific to this control, and the same four values reappear
		/// in DActiveMovieEvents2; if a value does not match, the notification goes to the wrong
		/// method or to none.
		/// </summary>
		[DispId(1)]
		void StateChange([In] int oldState, [In] int newState);

		/// <summary>
		/// Both positions arrive as doubles, with the old value first and the new value second.
		/// </summary>
		[DispId(2)]
		void PositionChange([In] double oldPosition, [In] double newPosition);

		[DispId(3)]
		void Timer();

		[DispId(50)]
		void OpenComplete();

		/// <summary>
		/// Negative DispIds from -600 to -609 are the standard OLE stock-event identifiers, which
		/// is why Click, DblClick and the key and mouse events use them in both interfaces.
		/// </summary>
		[DispId(-600)]
		void Click();

		[DispId(-601)]
		void DblClick();

		/// <summary>
		/// KeyCode is passed in and out, so a value the handler writes is returned to the caller;
		/// Shift is input only.
		/// </summary>
		[DispId(-602)]
		void KeyDown([In, Out] ref short KeyCode, [In] short Shift);

		/// <summary>
		/// KeyUp is -604 and KeyPress below is -603, so the listing is out of numeric order; for a
		/// dispatch interface only the ids matter, not the order.
		/// </summary>
		[DispId(-604)]
		void KeyUp([In, Out] ref short KeyCode, [In] short Shift);

		/// <summary>
		/// KeyAscii also goes both ways, like KeyCode, so the handler can replace the character it
		/// receives.
		/// </summary>
		[DispId(-603)]
		void KeyPress([In, Out] ref short KeyAscii);

		/// <summary>
		/// The aliases mark x and y as stdole pixel coordinates in the type library, while the
		/// marshaled type stays a plain int.
		/// </summary>
		[DispId(-605)]
		void MouseDown([In] short Button, [In] short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

		[DispId(-606)]
		void MouseMove([In] short Button, [In] short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

		[DispId(-607)]
		void MouseUp([In] short Button, [In] short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

		/// <summary>
		/// Description and Source are marshaled as BSTRs; CancelDisplay is passed back out, so a
		/// value set in the handler reaches the caller.
		/// </summary>
		[DispId(999)]
		void Error([In] short SCode, 
			[In, MarshalAs(UnmanagedType.BStr)] string Description, [In, MarshalAs(UnmanagedType.BStr)] string Source, 
			[In, Out] ref bool CancelDisplay);
	}

	/// <summary>
	/// Interface DActiveMovieEvents2
	/// Supports Dispatch.
	/// </summary>
	/// <remarks>
	/// The IID for this interface is {B6CD6553-E9CB-11D0-821F-00A0C91F9CA0}.
	/// </remarks>
	[ComImport, Guid("B6CD6553-E9CB-11D0-821F-00A0C91F9CA0"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
	public interface DActiveMovieEvents2
	{
		/// <summary>
		/// Ids 1 through 999 here copy DActiveMovieEvents exactly, so the thirteen shared methods
		/// line up by id across both interfaces.
		/// </summary>
		[DispId(1)]
		void StateChange([In] int oldState, [In] int newState);

		[DispId(2)]
		void PositionChange([In] double oldPosition, [In] double newPosition);

		[DispId(3)]
		void Timer();

		[DispId(50)]
		void OpenComplete();

		[DispId(-600)]
		void Click();

		[DispId(-601)]
		void DblClick();

		[DispId(-602)]
		void KeyDown([In, Out] ref short KeyCode, [In] short Shift);

		[DispId(-604)]
		void KeyUp([In, Out] ref short KeyCode, [In] short Shift);

		[DispId(-603)]
		void KeyPress([In, Out] ref short KeyAscii);

		[DispId(-605)]
		void MouseDown([In] short Button, [In] short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

		[DispId(-606)]
		void MouseMove([In] short Button, [In] short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

		[DispId(-607)]
		void MouseUp([In] short Button, [In] short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

		[DispId(999)]
		void Error([In] short SCode, 
			[In, MarshalAs(UnmanagedType.BStr)] string Description, 
			[In, MarshalAs(UnmanagedType.BStr)] string Source, [In, Out] ref bool CancelDisplay);

		/// <summary>
		/// DisplayModeChange, ReadyStateChange and ScriptCommand exist only in this interface, and
		/// ids 51 and 52 continue the control-specific range after OpenComplete's 50.
		/// </summary>
		[DispId(51)]
		void DisplayModeChange();

		/// <summary>
		/// -609 is the stock ready-state-change id, and the argument is passed as a
		/// ReadyStateConstants value.
		/// </summary>
		[DispId(-609)]
		void ReadyStateChange([In] ReadyStateConstants ReadyState);

		/// <summary>
		/// Both strings arrive as BSTRs, type first and text second, and are input only.
		/// </summary>
		[DispId(52)]
		void ScriptCommand([In, MarshalAs(UnmanagedType.BStr)] string bstrType, [In, MarshalAs(UnmanagedType.BStr)] string bstrText);
	}

	/// <summary>
	/// DisplayModeConstants
	/// </summary>
	public enum DisplayModeConstants
	{
		/// <summary>
		/// Explicit values 0 and 1 are the integers that cross COM, so renumbering would change
		/// what the other side receives.
		/// </summary>
		amvTime = 0,
		amvFrames = 1,
	}

	#region Event source interface for ActiveMovie control
	/// <summary>
	/// Delegate DActiveMovieEvents2_StateChangeEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_StateChangeEventHandler(System.Int32 oldState, System.Int32 newState);

	/// <summary>
	/// Delegate DActiveMovieEvents2_PositionChangeEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_PositionChangeEventHandler(System.Double oldPosition, System.Double newPosition);

	/// <summary>
	/// Delegate DActiveMovieEvents2_TimerEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_TimerEventHandler();

	/// <summary>
	/// Delegate DActiveMovieEvents2_OpenCompleteEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_OpenCompleteEventHandler();

	/// <summary>
	/// Delegate DActiveMovieEvents2_ClickEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_ClickEventHandler();

	/// <summary>
	/// Delegate DActiveMovieEvents2_DblClickEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_DblClickEventHandler();

	/// <summary>
	/// Delegate DActiveMovieEvents2_KeyDownEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_KeyDownEventHandler(ref System.Int16 KeyCode, System.Int16 Shift);

	/// <summary>
	/// Delegate DActiveMovieEvents2_KeyUpEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_KeyUpEventHandler(ref System.Int16 KeyCode, System.Int16 Shift);

	/// <summary>
	/// Delegate DActiveMovieEvents2_KeyPressEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_KeyPressEventHandler(ref System.Int16 KeyAscii);

	/// <summary>
	/// Delegate DActiveMovieEvents2_MouseDownEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_MouseDownEventHandler(System.Int16 Button, System.Int16 Shift, System.Int32 x, System.Int32 y);

	/// <summary>
	/// Delegate DActiveMovieEvents2_MouseMoveEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_MouseMoveEventHandler(System.Int16 Button, System.Int16 Shift, System.Int32 x, System.Int32 y);

	/// <summary>
	/// Delegate DActiveMovieEvents2_MouseUpEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_MouseUpEventHandler(System.Int16 Button, System.Int16 Shift, System.Int32 x, System.Int32 y);

	/// <summary>
	/// Delegate DActiveMovieEvents2_ErrorEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_ErrorEventHandler(System.Int16 SCode, System.String Description, System.String Source, ref System.Boolean CancelDisplay);

	/// <summary>
	/// Delegate DActiveMovieEvents2_DisplayModeChangeEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_DisplayModeChangeEventHandler();

	/// <summary>
	/// Delegate DActiveMovieEvents2_ReadyStateChangeEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_ReadyStateChangeEventHandler(AMovie.ReadyStateConstants ReadyState);

	/// <summary>
	/// Delegate DActiveMovieEvents2_ScriptCommandEventHandler
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void DActiveMovieEvents2_ScriptCommandEventHandler(System.String bstrType, System.String bstrText);
	#endregion

}
