/*
 * Implements the viewer control's COM event interface by forwarding each of its twelve event calls
 * to the delegate field of the same name, and invokes it only when set. It has the same shape as
 * _IDAViewEvents_SinkHelper: public delegate fields plus a cookie slot, all cleared by the
 * internal constructor.
 */
using System.Runtime.InteropServices;
namespace DirectAnimation
{
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class _IDAViewerControlEvents_SinkHelper : DirectAnimation._IDAViewerControlEvents
	{
		/// <summary>
		/// The fields are public, so an owner can set or combine handlers directly. A null field
		/// means that event is ignored.
		/// </summary>
		public _IDAViewerControlEvents_ResumeEventHandler m_ResumeDelegate;
		public _IDAViewerControlEvents_PauseEventHandler m_PauseDelegate;
		public _IDAViewerControlEvents_StopEventHandler m_StopDelegate;
		public _IDAViewerControlEvents_ErrorEventHandler m_ErrorDelegate;
		public _IDAViewerControlEvents_KeyDownEventHandler m_KeyDownDelegate;
		public _IDAViewerControlEvents_KeyUpEventHandler m_KeyUpDelegate;
		public _IDAViewerControlEvents_KeyPressEventHandler m_KeyPressDelegate;
		public _IDAViewerControlEvents_ClickEventHandler m_ClickDelegate;
		public _IDAViewerControlEvents_MouseMoveEventHandler m_MouseMoveDelegate;
		public _IDAViewerControlEvents_MouseDownEventHandler m_MouseDownDelegate;
		public _IDAViewerControlEvents_MouseUpEventHandler m_MouseUpDelegate;
		public _IDAViewerControlEvents_StartEventHandler m_StartDelegate;
		/// <summary>
		/// Holds the connection cookie for this sink. The constructor sets it to zero.
		/// </summary>
		public int m_dwCookie;
		/// <summary>
		/// Every forwarding method has the same form: check its own field for null, then invoke it
		/// with the incoming arguments.
		/// </summary>
		public void Resume()
		{
			if (m_ResumeDelegate != null)
			{
				m_ResumeDelegate.Invoke();
			}
		}
		public void Pause()
		{
			if (m_PauseDelegate != null)
			{
				m_PauseDelegate.Invoke();
			}
		}
		public void Stop()
		{
			if (m_StopDelegate != null)
			{
				m_StopDelegate.Invoke();
			}
		}
		/// <summary>
		/// The int and string are passed through unchanged, with no validation or conversion here.
		/// </summary>
		public void Error(int a, string b)
		{
			if (m_ErrorDelegate != null)
			{
				m_ErrorDelegate.Invoke(a, b);
			}
		}
		public void KeyDown(int a, int b)
		{
			if (m_KeyDownDelegate != null)
			{
				m_KeyDownDelegate.Invoke(a, b);
			}
		}
		public void KeyUp(int a, int b)
		{
			if (m_KeyUpDelegate != null)
			{
				m_KeyUpDelegate.Invoke(a, b);
			}
		}
		public void KeyPress(int a)
		{
			if (m_KeyPressDelegate != null)
			{
				m_KeyPressDelegate.Invoke(a);
			}
		}
		public void Click()
		{
			if (m_ClickDelegate != null)
			{
				m_ClickDelegate.Invoke();
			}
		}
		/// <summary>
		/// MouseMove, MouseDown and MouseUp share a four-int signature and differ only in which
		/// delegate they call.
		/// </summary>
		public void MouseMove(int a, int b, int c, int d)
		{
			if (m_MouseMoveDelegate != null)
			{
				m_MouseMoveDelegate.Invoke(a, b, c, d);
			}
		}
		public void MouseDown(int a, int b, int c, int d)
		{
			if (m_MouseDownDelegate != null)
			{
				m_MouseDownDelegate.Invoke(a, b, c, d);
			}
		}
		public void MouseUp(int a, int b, int c, int d)
		{
			if (m_MouseUpDelegate != null)
			{
				m_MouseUpDelegate.Invoke(a, b, c, d);
			}
		}
		public void Start()
		{
			if (m_StartDelegate != null)
			{
				m_StartDelegate.Invoke();
			}
		}
		/// <summary>
		/// Internal constructor, so helpers are created only within this assembly, with no handlers
		/// and a zero cookie.
		/// </summary>
		internal _IDAViewerControlEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_ResumeDelegate = null;
			m_PauseDelegate = null;
			m_StopDelegate = null;
			m_ErrorDelegate = null;
			m_KeyDownDelegate = null;
			m_KeyUpDelegate = null;
			m_KeyPressDelegate = null;
			m_ClickDelegate = null;
			m_MouseMoveDelegate = null;
			m_MouseDownDelegate = null;
			m_MouseUpDelegate = null;
			m_StartDelegate = null;
		}
	}
}
