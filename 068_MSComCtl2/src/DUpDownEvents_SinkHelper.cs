/*
 * Receives the UpDown control's COM events and forwards each one to a .NET delegate stored in a
 * public field. The caller that creates a helper registers it with a connection point and keeps
 * the returned cookie in m_dwCookie. Events whose delegate field is null return without doing
 * anything.
 */
namespace MSComCtl2
{
	using System.Runtime.InteropServices;
	using stdole;

	/// <summary>
	/// Implements DUpDownEvents, so every callback arrives here. The helper forwards a callback
	/// only when its delegate for that event is set.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class DUpDownEvents_SinkHelper : DUpDownEvents
	{
		public DUpDownEvents_OLEDragDropEventHandler m_OLEDragDropDelegate;

		public DUpDownEvents_OLEDragOverEventHandler m_OLEDragOverDelegate;

		public DUpDownEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate;

		public DUpDownEvents_OLESetDataEventHandler m_OLESetDataDelegate;

		public DUpDownEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;

		public DUpDownEvents_OLEStartDragEventHandler m_OLEStartDragDelegate;

		public DUpDownEvents_MouseUpEventHandler m_MouseUpDelegate;

		public DUpDownEvents_MouseMoveEventHandler m_MouseMoveDelegate;

		public DUpDownEvents_MouseDownEventHandler m_MouseDownDelegate;

		public DUpDownEvents_UpClickEventHandler m_UpClickDelegate;

		public DUpDownEvents_DownClickEventHandler m_DownClickDelegate;

		/// <summary>
		/// UpClick, DownClick and Change have no parameters, so their handlers get no information
		/// from the control.
		/// </summary>
		public DUpDownEvents_ChangeEventHandler m_ChangeDelegate;

		/// <summary>
		/// Starts at 0. The registering code is expected to store the Advise cookie here and pass
		/// it to Unadvise later.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// By-ref parameters let a handler change values such as Effect so that the COM caller sees
		/// the new value.
		/// </summary>
		public void OLEDragDrop(ref IVBDataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y)
		{
			if (m_OLEDragDropDelegate != null)
			{
				m_OLEDragDropDelegate(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y);
				return;
			}
		}

		/// <summary>
		/// Forwards the extra State argument by reference along with the drag data.
		/// </summary>
		public void OLEDragOver(ref IVBDataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y, ref short State)
		{
			if (m_OLEDragOverDelegate != null)
			{
				m_OLEDragOverDelegate(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y, ref State);
				return;
			}
		}

		public void OLECompleteDrag(ref int Effect)
		{
			if (m_OLECompleteDragDelegate != null)
			{
				m_OLECompleteDragDelegate(ref Effect);
				return;
			}
		}

		public void OLESetData(ref IVBDataObject Data, ref short DataFormat)
		{
			if (m_OLESetDataDelegate != null)
			{
				m_OLESetDataDelegate(ref Data, ref DataFormat);
				return;
			}
		}

		public void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors)
		{
			if (m_OLEGiveFeedbackDelegate != null)
			{
				m_OLEGiveFeedbackDelegate(ref Effect, ref DefaultCursors);
				return;
			}
		}

		public void OLEStartDrag(ref IVBDataObject Data, ref int AllowedEffects)
		{
			if (m_OLEStartDragDelegate != null)
			{
				m_OLEStartDragDelegate(ref Data, ref AllowedEffects);
				return;
			}
		}

		public void MouseUp(short Button, short Shift, int x, int y)
		{
			if (m_MouseUpDelegate != null)
			{
				m_MouseUpDelegate(Button, Shift, x, y);
				return;
			}
		}

		public void MouseMove(short Button, short Shift, int x, int y)
		{
			if (m_MouseMoveDelegate != null)
			{
				m_MouseMoveDelegate(Button, Shift, x, y);
				return;
			}
		}

		public void MouseDown(short Button, short Shift, int x, int y)
		{
			if (m_MouseDownDelegate != null)
			{
				m_MouseDownDelegate(Button, Shift, x, y);
				return;
			}
		}

		/// <summary>
		/// When m_UpClickDelegate is null the call is a no-op, so unsubscribed events cost nothing
		/// beyond the call itself.
		/// </summary>
		public void UpClick()
		{
			if (m_UpClickDelegate != null)
			{
				m_UpClickDelegate();
				return;
			}
		}

		public void DownClick()
		{
			if (m_DownClickDelegate != null)
			{
				m_DownClickDelegate();
				return;
			}
		}

		/// <summary>
		/// Forwards the Change notification in the same way as the up and down clicks.
		/// </summary>
		public void Change()
		{
			if (m_ChangeDelegate != null)
			{
				m_ChangeDelegate();
				return;
			}
		}

		/// <summary>
		/// Internal, so only code in this assembly creates helpers. Every delegate starts null and
		/// the cookie starts at 0 until the registering code assigns them.
		/// </summary>
		internal DUpDownEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_OLEDragDropDelegate = null;
			m_OLEDragOverDelegate = null;
			m_OLECompleteDragDelegate = null;
			m_OLESetDataDelegate = null;
			m_OLEGiveFeedbackDelegate = null;
			m_OLEStartDragDelegate = null;
			m_MouseUpDelegate = null;
			m_MouseMoveDelegate = null;
			m_MouseDownDelegate = null;
			m_UpClickDelegate = null;
			m_DownClickDelegate = null;
			m_ChangeDelegate = null;
		}
	}
}
