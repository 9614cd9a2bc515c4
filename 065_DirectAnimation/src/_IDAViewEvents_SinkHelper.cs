/*
 * Receives the view's COM event calls and forwards each one to the matching managed delegate,
 * doing nothing when that delegate is null. DAView creates one helper per added handler and fills
 * in one delegate field plus the cookie from Advise. It later reads both back to find and unadvise
 * the helper.
 */
using System.Runtime.InteropServices;
namespace DirectAnimation
{
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class _IDAViewEvents_SinkHelper : DirectAnimation._IDAViewEvents
	{
		public _IDAViewEvents_ErrorEventHandler m_ErrorDelegate;
		public _IDAViewEvents_ResumeEventHandler m_ResumeDelegate;
		public _IDAViewEvents_PauseEventHandler m_PauseDelegate;
		public _IDAViewEvents_OnFocusEventHandler m_OnFocusDelegate;
		public _IDAViewEvents_OnKeyEventHandler m_OnKeyDelegate;
		public _IDAViewEvents_OnMouseButtonEventHandler m_OnMouseButtonDelegate;
		public _IDAViewEvents_OnMouseMoveEventHandler m_OnMouseMoveDelegate;
		public _IDAViewEvents_StopEventHandler m_StopDelegate;
		public _IDAViewEvents_StartEventHandler m_StartDelegate;
		/// <summary>
		/// Cookie returned by Advise, kept so the owner can unadvise this helper. It stays zero
		/// until set.
		/// </summary>
		public int m_dwCookie;
		/// <summary>
		/// Each sink method checks its field first, so a call for an event with no handler is
		/// ignored instead of throwing NullReferenceException.
		/// </summary>
		public void Error(int a, string b)
		{
			if (m_ErrorDelegate != null)
			{
				m_ErrorDelegate.Invoke(a, b);
			}
		}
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
		public void OnFocus(bool a)
		{
			if (m_OnFocusDelegate != null)
			{
				m_OnFocusDelegate.Invoke(a);
			}
		}
		/// <summary>
		/// Arguments are passed to the delegate unchanged and in the same order.
		/// </summary>
		public void OnKey(double a, int b, bool c, int d)
		{
			if (m_OnKeyDelegate != null)
			{
				m_OnKeyDelegate.Invoke(a, b, c, d);
			}
		}
		public void OnMouseButton(double a, int b, int c, int d, bool e, int f)
		{
			if (m_OnMouseButtonDelegate != null)
			{
				m_OnMouseButtonDelegate.Invoke(a, b, c, d, e, f);
			}
		}
		public void OnMouseMove(double a, int b, int c, int d)
		{
			if (m_OnMouseMoveDelegate != null)
			{
				m_OnMouseMoveDelegate.Invoke(a, b, c, d);
			}
		}
		public void Stop()
		{
			if (m_StopDelegate != null)
			{
				m_StopDelegate.Invoke();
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
		/// Internal, so only code in this assembly creates helpers. All nine delegate fields and
		/// the cookie start cleared.
		/// </summary>
		internal _IDAViewEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_ErrorDelegate = null;
			m_ResumeDelegate = null;
			m_PauseDelegate = null;
			m_OnFocusDelegate = null;
			m_OnKeyDelegate = null;
			m_OnMouseButtonDelegate = null;
			m_OnMouseMoveDelegate = null;
			m_StopDelegate = null;
			m_StartDelegate = null;
		}
	}
}
