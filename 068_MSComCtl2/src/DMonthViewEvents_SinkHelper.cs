/*
 * Receives the DMonthViewEvents callbacks and hands each one to the single delegate stored for
 * that event, doing nothing when that delegate is unset. Each event has its own public delegate
 * field, so one helper can serve any mix of events. Callbacks with ref parameters pass them
 * straight through, so a handler's changes go back to the caller. The UpDown class in this
 * document uses the same pattern for its own helper: it creates one helper per subscription,
 * advises it on a connection point, records the cookie and sets one delegate.
 */
using System;
using System.Security.Permissions;
using System.Runtime.InteropServices;
namespace MSComCtl2
{
	/// <summary>
	/// ClassInterfaceType.None stops a class interface from being generated, so COM callers see
	/// only the DMonthViewEvents interface this class implements.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class DMonthViewEvents_SinkHelper : DMonthViewEvents
	{
		public DMonthViewEvents_OLEDragDropEventHandler m_OLEDragDropDelegate = null;

		/// <summary>
		/// Effect and the other ref arguments can be changed by the handler, and the new values
		/// reach the calling control through the same references.
		/// </summary>
		public void OLEDragDrop(ref IVBDataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y)
		{
			// The null check drops events nobody subscribed to; calling a null delegate would
			// throw a NullReferenceException back into the caller.
			if (m_OLEDragDropDelegate != null) 
				m_OLEDragDropDelegate(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y);
		}

		public DMonthViewEvents_OLEDragOverEventHandler m_OLEDragOverDelegate = null;

		public void OLEDragOver(ref IVBDataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y, ref short State)
		{
			if (m_OLEDragOverDelegate != null) 
				m_OLEDragOverDelegate(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y, ref State);
		}

		public DMonthViewEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate = null;

		public void OLECompleteDrag(ref int Effect)
		{
			if (m_OLECompleteDragDelegate != null) 
				m_OLECompleteDragDelegate(ref Effect);
		}

		public DMonthViewEvents_OLESetDataEventHandler m_OLESetDataDelegate = null;

		public void OLESetData(ref IVBDataObject Data, ref short DataFormat)
		{
			if (m_OLESetDataDelegate != null) 
				m_OLESetDataDelegate(ref Data, ref DataFormat);
		}

		public DMonthViewEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate = null;

		public void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors)
		{
			if (m_OLEGiveFeedbackDelegate != null) 
				m_OLEGiveFeedbackDelegate(ref Effect, ref DefaultCursors);
		}

		public DMonthViewEvents_OLEStartDragEventHandler m_OLEStartDragDelegate = null;

		public void OLEStartDrag(ref IVBDataObject Data, ref int AllowedEffects)
		{
			if (m_OLEStartDragDelegate != null) 
				m_OLEStartDragDelegate(ref Data, ref AllowedEffects);
		}

		public DMonthViewEvents_MouseUpEventHandler m_MouseUpDelegate = null;

		/// <summary>
		/// Mouse arguments are passed by value, so unlike the OLE callbacks a handler cannot change
		/// what the caller sees.
		/// </summary>
		public void MouseUp(short Button, short Shift, int X, int Y)
		{
			if (m_MouseUpDelegate != null) 
				m_MouseUpDelegate(Button, Shift, X, Y);
		}

		public DMonthViewEvents_MouseMoveEventHandler m_MouseMoveDelegate = null;

		public void MouseMove(short Button, short Shift, int X, int Y)
		{
			if (m_MouseMoveDelegate != null) 
				m_MouseMoveDelegate(Button, Shift, X, Y);
		}

		public DMonthViewEvents_MouseDownEventHandler m_MouseDownDelegate = null;

		public void MouseDown(short Button, short Shift, int X, int Y)
		{
			if (m_MouseDownDelegate != null) 
				m_MouseDownDelegate(Button, Shift, X, Y);
		}

		public DMonthViewEvents_KeyPressEventHandler m_KeyPressDelegate = null;

		/// <summary>
		/// KeyAscii is passed by ref, so a handler can replace the key code the caller continues
		/// with.
		/// </summary>
		public void KeyPress(ref short KeyAscii)
		{
			if (m_KeyPressDelegate != null) 
				m_KeyPressDelegate(ref KeyAscii);
		}

		public DMonthViewEvents_KeyUpEventHandler m_KeyUpDelegate = null;

		public void KeyUp(ref short KeyCode, short Shift)
		{
			if (m_KeyUpDelegate != null) 
				m_KeyUpDelegate(ref KeyCode, Shift);
		}

		public DMonthViewEvents_KeyDownEventHandler m_KeyDownDelegate = null;

		public void KeyDown(ref short KeyCode, short Shift)
		{
			if (m_KeyDownDelegate != null) 
				m_KeyDownDelegate(ref KeyCode, Shift);
		}

		public DMonthViewEvents_DblClickEventHandler m_DblClickDelegate = null;

		public void DblClick()
		{
			if (m_DblClickDelegate != null) 
				m_DblClickDelegate();
		}

		public DMonthViewEvents_ClickEventHandler m_ClickDelegate = null;

		public void Click()
		{
			if (m_ClickDelegate != null) 
				m_ClickDelegate();
		}

		public DMonthViewEvents_SelChangeEventHandler m_SelChangeDelegate = null;

		/// <summary>
		/// The caller's ref cancel is handed to the delegate as out, so the handler must assign it
		/// and cannot read the incoming value; with no handler, cancel keeps whatever the caller
		/// passed.
		/// </summary>
		public void SelChange(System.DateTime StartDate, System.DateTime EndDate, ref bool cancel)
		{
			if (m_SelChangeDelegate != null) 
				m_SelChangeDelegate(StartDate, EndDate, out cancel);
		}

		public DMonthViewEvents_GetDayBoldEventHandler m_GetDayBoldDelegate = null;

		/// <summary>
		/// State is passed by ref, so a handler can fill the array or replace it with another one;
		/// StartDate and Count are passed through unchanged.
		/// </summary>
		public void GetDayBold(System.DateTime StartDate, short Count, ref System.Array State)
		{
			if (m_GetDayBoldDelegate != null) 
				m_GetDayBoldDelegate(StartDate, Count, ref State);
		}

		public DMonthViewEvents_DateDblClickEventHandler m_DateDblClickDelegate = null;

		public void DateDblClick(System.DateTime DateClicked)
		{
			if (m_DateDblClickDelegate != null) 
				m_DateDblClickDelegate(DateClicked);
		}

		public DMonthViewEvents_DateClickEventHandler m_DateClickDelegate = null;

		public void DateClick(System.DateTime DateClicked)
		{
			if (m_DateClickDelegate != null) 
				m_DateClickDelegate(DateClicked);
		}

		/// <summary>
		/// Holds the connection cookie that Advise returns; the same value is needed to Unadvise
		/// this helper later.
		/// </summary>
		public int m_dwCookie; //Used by consumer

		/// <summary>
		/// Because the constructor is internal, only code in this assembly can create a helper. The
		/// cookie starts at 0 until a consumer records one, and the null assignments repeat the
		/// field initializers, so every event starts unhandled.
		/// </summary>
		internal DMonthViewEvents_SinkHelper()
		{
			m_dwCookie = 0;
			this.m_OLEDragDropDelegate = null;
			this.m_OLEDragOverDelegate = null;
			this.m_OLECompleteDragDelegate = null;
			this.m_OLESetDataDelegate = null;
			this.m_OLEGiveFeedbackDelegate = null;
			this.m_OLEStartDragDelegate = null;
			this.m_MouseUpDelegate = null;
			this.m_MouseMoveDelegate = null;
			this.m_MouseDownDelegate = null;
			this.m_KeyPressDelegate = null;
			this.m_KeyUpDelegate = null;
			this.m_KeyDownDelegate = null;
			this.m_DblClickDelegate = null;
			this.m_ClickDelegate = null;
			this.m_SelChangeDelegate = null;
			this.m_GetDayBoldDelegate = null;
			this.m_DateDblClickDelegate = null;
			this.m_DateClickDelegate = null;
		}
	}
}
