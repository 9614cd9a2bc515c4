/*
 * Exposes the view's COM notifications as nine .NET events by connecting managed sink objects to
 * this object's own connection point. The connection point is looked up lazily on the first add of
 * any event. It is held, with a list of sink helpers, in two fields that all nine events share.
 * Every add creates a fresh _IDAViewEvents_SinkHelper carrying just that handler, advises it to
 * get a cookie and records it. Every remove finds the first helper holding that handler, unadvises
 * its cookie and drops it. When the list empties, the shared state is cleared, so the next add
 * looks the connection point up again.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
namespace DirectAnimation
{
	/// <summary>
	/// The Guid attribute gives the class its COM identity. ClassInterfaceType.None means no
	/// automatic class interface is generated, so COM clients reach it only through the interfaces
	/// it implements.
	/// </summary>
	[Guid("283807B5-2C60-11D0-A31D-00AA00B92C03")]
	[ClassInterface(ClassInterfaceType.None)]
	public class DAView : __DAView, _IDAViewEvents_Event
	{
		/// <summary>
		/// Sink helpers currently advised, one per added handler, in the order they were added.
		/// This is null before the first add and again after the list is emptied.
		/// </summary>
		private System.Collections.ArrayList m_a_IDAViewEventsHelpers;
		/// <summary>
		/// Connection point found by Init_IDAViewEvents. A null value is what tells an add accessor
		/// to run initialisation first.
		/// </summary>
		private System.Runtime.InteropServices.UCOMIConnectionPoint m__IDAViewEventsCP;
		/// <summary>
		/// Casts this object to its connection point container, asks it for the connection point
		/// matching the Guid built below, and starts an empty helper list. The cast throws
		/// InvalidCastException if the object does not support the container interface.
		/// </summary>
		private void Init_IDAViewEvents()
		{
			System.Runtime.InteropServices.UCOMIConnectionPoint tmp_cp = null;
			System.Runtime.InteropServices.UCOMIConnectionPointContainer tmp_cpc = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)this;
			// The Guid(byte[]) constructor reads these 16 bytes as the identifier of the outgoing
			// interface whose connection point is wanted.
			System.Guid tmp_g = new System.Guid(new System.Byte[] {0x12,0x13,0x13,0x89,0x06,0x78,0xD2,0x11,0x8B,0xEE,0x00,0xC0,0x4F,0xC2,0xF5,0x1D});
			tmp_cpc.FindConnectionPoint(ref tmp_g, out tmp_cp);
			m__IDAViewEventsCP = tmp_cp;
			// The list is created only here, so every add must come through this method whenever
			// the connection point is null.
			m_a_IDAViewEventsHelpers = new System.Collections.ArrayList();
		}
		/// <summary>
		/// Error is the model for all nine events in this class. The other eight differ only in
		/// which delegate field of the helper they set and compare.
		/// </summary>
		public override event _IDAViewEvents_ErrorEventHandler Error
		{
			add
			{
				// Locking on this instance serialises adds and removes across all nine events,
				// because they share both fields.
				lock(this)
				{
					if ((this.m__IDAViewEventsCP == null))
					{
						Init_IDAViewEvents();
					}
					// A new helper is made per handler. Adding the same handler twice advises two
					// helpers and gives two callbacks per notification.
					DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = new DirectAnimation._IDAViewEvents_SinkHelper();
					int tmp_dwCookie;
					// Advise has to run before the cookie is stored. The cookie is the only thing
					// the remove accessor can later pass to Unadvise for this helper.
					m__IDAViewEventsCP.Advise(tmp_SinkHelper, out tmp_dwCookie);
					tmp_SinkHelper.m_dwCookie = tmp_dwCookie;
					// Combining with the helper's still-null field just yields value, so each
					// helper holds exactly one handler.
					tmp_SinkHelper.m_ErrorDelegate = ((DirectAnimation._IDAViewEvents_ErrorEventHandler)System.Delegate.Combine(tmp_SinkHelper.m_ErrorDelegate, value));
					m_a_IDAViewEventsHelpers.Add(tmp_SinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					// A null list means nothing is advised. The count is then zero, the loop is
					// skipped, and removing a handler that was never added does nothing.
					int tmp_Count = (m_a_IDAViewEventsHelpers == null) ? 0 : m_a_IDAViewEventsHelpers.Count;
					for (int tmp_key = 0; tmp_key < tmp_Count; tmp_key++)
					{
						DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = ((DirectAnimation._IDAViewEvents_SinkHelper)(m_a_IDAViewEventsHelpers[tmp_key]));
						// Helpers made for other events have this field null and are passed over.
						// Equals matches a delegate with the same target and method.
						if ((((tmp_SinkHelper.m_ErrorDelegate != null) 
							&& tmp_SinkHelper.m_ErrorDelegate.Equals(value))))
						{
							// The helper leaves the list first, and then its saved cookie detaches
							// it from the connection point.
							m_a_IDAViewEventsHelpers.RemoveAt(tmp_key);
							m__IDAViewEventsCP.Unadvise(tmp_SinkHelper.m_dwCookie);
							// tmp_Count was read before RemoveAt, so 1 means the list is now
							// empty. Example: with two Error helpers, the first remove sees 2 and
							// keeps the state, and the second sees 1 and clears both fields.
							if ((tmp_Count <= 1))
							{
								this.m__IDAViewEventsCP = null;
								m_a_IDAViewEventsHelpers = null;
							}
							// Stopping at the first match means one remove undoes exactly one add,
							// even when the handler was added several times.
							break;
						}
					}
				}
			}
		}
		/// <summary>
		/// Resume uses the same add and remove logic as Error, keyed on m_ResumeDelegate.
		/// </summary>
		public override event _IDAViewEvents_ResumeEventHandler Resume
		{
			add
			{
				lock(this)
				{
					if ((this.m__IDAViewEventsCP == null))
					{
						Init_IDAViewEvents();
					}
					DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = new DirectAnimation._IDAViewEvents_SinkHelper();
					int tmp_dwCookie;
					m__IDAViewEventsCP.Advise(tmp_SinkHelper, out tmp_dwCookie);
					tmp_SinkHelper.m_dwCookie = tmp_dwCookie;
					// The helper's other fields stay null, so notifications for other events reach
					// it but do nothing.
					tmp_SinkHelper.m_ResumeDelegate = ((DirectAnimation._IDAViewEvents_ResumeEventHandler)System.Delegate.Combine(tmp_SinkHelper.m_ResumeDelegate, value));
					m_a_IDAViewEventsHelpers.Add(tmp_SinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int tmp_Count = (m_a_IDAViewEventsHelpers == null) ? 0 : m_a_IDAViewEventsHelpers.Count;
					for (int tmp_key = 0; tmp_key < tmp_Count; tmp_key++)
					{
						DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = ((DirectAnimation._IDAViewEvents_SinkHelper)(m_a_IDAViewEventsHelpers[tmp_key]));
						if ((((tmp_SinkHelper.m_ResumeDelegate != null) 
							&& tmp_SinkHelper.m_ResumeDelegate.Equals(value))))
						{
							m_a_IDAViewEventsHelpers.RemoveAt(tmp_key);
							m__IDAViewEventsCP.Unadvise(tmp_SinkHelper.m_dwCookie);
							if ((tmp_Count <= 1))
							{
								this.m__IDAViewEventsCP = null;
								m_a_IDAViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		/// <summary>
		/// Pause follows the Error pattern using m_PauseDelegate. Pause and Resume handlers live in
		/// separate helpers.
		/// </summary>
		public override event _IDAViewEvents_PauseEventHandler Pause
		{
			add
			{
				lock(this)
				{
					if ((this.m__IDAViewEventsCP == null))
					{
						Init_IDAViewEvents();
					}
					DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = new DirectAnimation._IDAViewEvents_SinkHelper();
					int tmp_dwCookie;
					m__IDAViewEventsCP.Advise(tmp_SinkHelper, out tmp_dwCookie);
					tmp_SinkHelper.m_dwCookie = tmp_dwCookie;
					tmp_SinkHelper.m_PauseDelegate = ((DirectAnimation._IDAViewEvents_PauseEventHandler)System.Delegate.Combine(tmp_SinkHelper.m_PauseDelegate, value));
					m_a_IDAViewEventsHelpers.Add(tmp_SinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int tmp_Count = (m_a_IDAViewEventsHelpers == null) ? 0 : m_a_IDAViewEventsHelpers.Count;
					for (int tmp_key = 0; tmp_key < tmp_Count; tmp_key++)
					{
						DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = ((DirectAnimation._IDAViewEvents_SinkHelper)(m_a_IDAViewEventsHelpers[tmp_key]));
						if ((((tmp_SinkHelper.m_PauseDelegate != null) 
							&& tmp_SinkHelper.m_PauseDelegate.Equals(value))))
						{
							m_a_IDAViewEventsHelpers.RemoveAt(tmp_key);
							m__IDAViewEventsCP.Unadvise(tmp_SinkHelper.m_dwCookie);
							// The shared connection point is released only when no helper of any
							// event remains, not when Pause alone has none.
							if ((tmp_Count <= 1))
							{
								this.m__IDAViewEventsCP = null;
								m_a_IDAViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		/// <summary>
		/// OnFocus follows the Error pattern, storing and matching on m_OnFocusDelegate.
		/// </summary>
		public override event _IDAViewEvents_OnFocusEventHandler OnFocus
		{
			add
			{
				lock(this)
				{
					if ((this.m__IDAViewEventsCP == null))
					{
						Init_IDAViewEvents();
					}
					DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = new DirectAnimation._IDAViewEvents_SinkHelper();
					int tmp_dwCookie;
					m__IDAViewEventsCP.Advise(tmp_SinkHelper, out tmp_dwCookie);
					tmp_SinkHelper.m_dwCookie = tmp_dwCookie;
					tmp_SinkHelper.m_OnFocusDelegate = ((DirectAnimation._IDAViewEvents_OnFocusEventHandler)System.Delegate.Combine(tmp_SinkHelper.m_OnFocusDelegate, value));
					m_a_IDAViewEventsHelpers.Add(tmp_SinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int tmp_Count = (m_a_IDAViewEventsHelpers == null) ? 0 : m_a_IDAViewEventsHelpers.Count;
					for (int tmp_key = 0; tmp_key < tmp_Count; tmp_key++)
					{
						DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = ((DirectAnimation._IDAViewEvents_SinkHelper)(m_a_IDAViewEventsHelpers[tmp_key]));
						if ((((tmp_SinkHelper.m_OnFocusDelegate != null) 
							&& tmp_SinkHelper.m_OnFocusDelegate.Equals(value))))
						{
							m_a_IDAViewEventsHelpers.RemoveAt(tmp_key);
							m__IDAViewEventsCP.Unadvise(tmp_SinkHelper.m_dwCookie);
							if ((tmp_Count <= 1))
							{
								this.m__IDAViewEventsCP = null;
								m_a_IDAViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		/// <summary>
		/// OnKey follows the Error pattern using m_OnKeyDelegate. Each added key handler costs one
		/// Advise call.
		/// </summary>
		public override event _IDAViewEvents_OnKeyEventHandler OnKey
		{
			add
			{
				lock(this)
				{
					if ((this.m__IDAViewEventsCP == null))
					{
						Init_IDAViewEvents();
					}
					DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = new DirectAnimation._IDAViewEvents_SinkHelper();
					int tmp_dwCookie;
					m__IDAViewEventsCP.Advise(tmp_SinkHelper, out tmp_dwCookie);
					tmp_SinkHelper.m_dwCookie = tmp_dwCookie;
					tmp_SinkHelper.m_OnKeyDelegate = ((DirectAnimation._IDAViewEvents_OnKeyEventHandler)System.Delegate.Combine(tmp_SinkHelper.m_OnKeyDelegate, value));
					m_a_IDAViewEventsHelpers.Add(tmp_SinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int tmp_Count = (m_a_IDAViewEventsHelpers == null) ? 0 : m_a_IDAViewEventsHelpers.Count;
					for (int tmp_key = 0; tmp_key < tmp_Count; tmp_key++)
					{
						DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = ((DirectAnimation._IDAViewEvents_SinkHelper)(m_a_IDAViewEventsHelpers[tmp_key]));
						if ((((tmp_SinkHelper.m_OnKeyDelegate != null) 
							&& tmp_SinkHelper.m_OnKeyDelegate.Equals(value))))
						{
							m_a_IDAViewEventsHelpers.RemoveAt(tmp_key);
							m__IDAViewEventsCP.Unadvise(tmp_SinkHelper.m_dwCookie);
							if ((tmp_Count <= 1))
							{
								this.m__IDAViewEventsCP = null;
								m_a_IDAViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		/// <summary>
		/// OnMouseButton follows the Error pattern using m_OnMouseButtonDelegate.
		/// </summary>
		public override event _IDAViewEvents_OnMouseButtonEventHandler OnMouseButton
		{
			add
			{
				lock(this)
				{
					if ((this.m__IDAViewEventsCP == null))
					{
						Init_IDAViewEvents();
					}
					DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = new DirectAnimation._IDAViewEvents_SinkHelper();
					int tmp_dwCookie;
					m__IDAViewEventsCP.Advise(tmp_SinkHelper, out tmp_dwCookie);
					tmp_SinkHelper.m_dwCookie = tmp_dwCookie;
					tmp_SinkHelper.m_OnMouseButtonDelegate = ((DirectAnimation._IDAViewEvents_OnMouseButtonEventHandler)System.Delegate.Combine(tmp_SinkHelper.m_OnMouseButtonDelegate, value));
					m_a_IDAViewEventsHelpers.Add(tmp_SinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int tmp_Count = (m_a_IDAViewEventsHelpers == null) ? 0 : m_a_IDAViewEventsHelpers.Count;
					for (int tmp_key = 0; tmp_key < tmp_Count; tmp_key++)
					{
						DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = ((DirectAnimation._IDAViewEvents_SinkHelper)(m_a_IDAViewEventsHelpers[tmp_key]));
						if ((((tmp_SinkHelper.m_OnMouseButtonDelegate != null) 
							&& tmp_SinkHelper.m_OnMouseButtonDelegate.Equals(value))))
						{
							m_a_IDAViewEventsHelpers.RemoveAt(tmp_key);
							m__IDAViewEventsCP.Unadvise(tmp_SinkHelper.m_dwCookie);
							if ((tmp_Count <= 1))
							{
								this.m__IDAViewEventsCP = null;
								m_a_IDAViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		/// <summary>
		/// OnMouseMove follows the Error pattern using m_OnMouseMoveDelegate. Each handler gets its
		/// own advised helper and cookie.
		/// </summary>
		public override event _IDAViewEvents_OnMouseMoveEventHandler OnMouseMove
		{
			add
			{
				lock(this)
				{
					if ((this.m__IDAViewEventsCP == null))
					{
						Init_IDAViewEvents();
					}
					DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = new DirectAnimation._IDAViewEvents_SinkHelper();
					int tmp_dwCookie;
					m__IDAViewEventsCP.Advise(tmp_SinkHelper, out tmp_dwCookie);
					tmp_SinkHelper.m_dwCookie = tmp_dwCookie;
					tmp_SinkHelper.m_OnMouseMoveDelegate = ((DirectAnimation._IDAViewEvents_OnMouseMoveEventHandler)System.Delegate.Combine(tmp_SinkHelper.m_OnMouseMoveDelegate, value));
					m_a_IDAViewEventsHelpers.Add(tmp_SinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int tmp_Count = (m_a_IDAViewEventsHelpers == null) ? 0 : m_a_IDAViewEventsHelpers.Count;
					for (int tmp_key = 0; tmp_key < tmp_Count; tmp_key++)
					{
						DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = ((DirectAnimation._IDAViewEvents_SinkHelper)(m_a_IDAViewEventsHelpers[tmp_key]));
						if ((((tmp_SinkHelper.m_OnMouseMoveDelegate != null) 
							&& tmp_SinkHelper.m_OnMouseMoveDelegate.Equals(value))))
						{
							m_a_IDAViewEventsHelpers.RemoveAt(tmp_key);
							m__IDAViewEventsCP.Unadvise(tmp_SinkHelper.m_dwCookie);
							if ((tmp_Count <= 1))
							{
								this.m__IDAViewEventsCP = null;
								m_a_IDAViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		/// <summary>
		/// Stop follows the Error pattern using m_StopDelegate.
		/// </summary>
		public override event _IDAViewEvents_StopEventHandler Stop
		{
			add
			{
				lock(this)
				{
					if ((this.m__IDAViewEventsCP == null))
					{
						Init_IDAViewEvents();
					}
					DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = new DirectAnimation._IDAViewEvents_SinkHelper();
					int tmp_dwCookie;
					m__IDAViewEventsCP.Advise(tmp_SinkHelper, out tmp_dwCookie);
					tmp_SinkHelper.m_dwCookie = tmp_dwCookie;
					tmp_SinkHelper.m_StopDelegate = ((DirectAnimation._IDAViewEvents_StopEventHandler)System.Delegate.Combine(tmp_SinkHelper.m_StopDelegate, value));
					m_a_IDAViewEventsHelpers.Add(tmp_SinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int tmp_Count = (m_a_IDAViewEventsHelpers == null) ? 0 : m_a_IDAViewEventsHelpers.Count;
					for (int tmp_key = 0; tmp_key < tmp_Count; tmp_key++)
					{
						DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = ((DirectAnimation._IDAViewEvents_SinkHelper)(m_a_IDAViewEventsHelpers[tmp_key]));
						if ((((tmp_SinkHelper.m_StopDelegate != null) 
							&& tmp_SinkHelper.m_StopDelegate.Equals(value))))
						{
							m_a_IDAViewEventsHelpers.RemoveAt(tmp_key);
							m__IDAViewEventsCP.Unadvise(tmp_SinkHelper.m_dwCookie);
							if ((tmp_Count <= 1))
							{
								this.m__IDAViewEventsCP = null;
								m_a_IDAViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		/// <summary>
		/// Start follows the Error pattern using m_StartDelegate. Removing it may clear the shared
		/// fields if it was the last helper.
		/// </summary>
		public override event _IDAViewEvents_StartEventHandler Start
		{
			add
			{
				lock(this)
				{
					if ((this.m__IDAViewEventsCP == null))
					{
						Init_IDAViewEvents();
					}
					DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = new DirectAnimation._IDAViewEvents_SinkHelper();
					int tmp_dwCookie;
					m__IDAViewEventsCP.Advise(tmp_SinkHelper, out tmp_dwCookie);
					tmp_SinkHelper.m_dwCookie = tmp_dwCookie;
					tmp_SinkHelper.m_StartDelegate = ((DirectAnimation._IDAViewEvents_StartEventHandler)System.Delegate.Combine(tmp_SinkHelper.m_StartDelegate, value));
					m_a_IDAViewEventsHelpers.Add(tmp_SinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int tmp_Count = (m_a_IDAViewEventsHelpers == null) ? 0 : m_a_IDAViewEventsHelpers.Count;
					for (int tmp_key = 0; tmp_key < tmp_Count; tmp_key++)
					{
						DirectAnimation._IDAViewEvents_SinkHelper tmp_SinkHelper = ((DirectAnimation._IDAViewEvents_SinkHelper)(m_a_IDAViewEventsHelpers[tmp_key]));
						if ((((tmp_SinkHelper.m_StartDelegate != null) 
							&& tmp_SinkHelper.m_StartDelegate.Equals(value))))
						{
							m_a_IDAViewEventsHelpers.RemoveAt(tmp_key);
							m__IDAViewEventsCP.Unadvise(tmp_SinkHelper.m_dwCookie);
							if ((tmp_Count <= 1))
							{
								this.m__IDAViewEventsCP = null;
								m_a_IDAViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		/// <summary>
		/// Does no COM setup. The connection point is looked up only when the first event handler
		/// is added.
		/// </summary>
		public DAView()
		{
		}
		/// <summary>
		/// Only suppresses finalization. Handlers still have to be removed through their events for
		/// their helpers to be unadvised.
		/// </summary>
		public virtual void Dispose()
		{
			GC.SuppressFinalize(this);
		}
	}
}
