/*
 * Connects .NET event handlers to the COM control's outgoing DMonthViewEvents connection point.
 * Each of the eighteen events follows the same pattern. The first subscription to any event calls
 * InitDMonthViewEvents, which finds the connection point and creates the helper list. After that,
 * each add creates its own DMonthViewEvents_SinkHelper, registers it with Advise and keeps it
 * together with its cookie. Each remove finds the matching helper, calls Unadvise with its cookie
 * and drops it. When the last helper goes, the connection point and the list are cleared together,
 * so the next subscription starts from scratch.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;
namespace MSComCtl2
{
	/// <summary>
	/// ClassInterfaceType.None means COM gets no generated class interface for this type, and the
	/// Guid attribute gives the class its fixed COM identity.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("232e456a-87c3-11d1-8be3-0000f8754da1")]
	public class MonthView : __MonthView, DMonthViewEvents_Event
	{
		/// <summary>
		/// One entry per subscription, shared by all eighteen events. It is null before the first
		/// add and again after the last remove, so code that reads it must allow for null.
		/// </summary>
		private System.Collections.ArrayList m_aDMonthViewEventsHelpers;
		/// <summary>
		/// Cached connection point. A null value is the signal each add accessor checks before
		/// calling InitDMonthViewEvents, and remove resets it to null together with the helper
		/// list.
		/// </summary>
		private UCOMIConnectionPoint m_DMonthViewEventsCP;
		/// <summary>
		/// Must run before any Advise call. The add accessors call it only when the cached
		/// connection point is null, and always while holding the instance lock.
		/// </summary>
		private void InitDMonthViewEvents()
		{
			UCOMIConnectionPoint tmpConnectionPoint = null;
			// Casting a COM-backed object to a COM interface queries the object for that
			// interface, so the cast throws InvalidCastException if the object does not offer a
			// connection point container.
			UCOMIConnectionPointContainer tmpContainer = (UCOMIConnectionPointContainer) this;
			// The connection point lookup needs the interface ID of the outgoing event interface,
			// built here from its numeric parts rather than parsed from a string.
			Guid tmpIID = new Guid(0x232e4569, 0x87c3, 0x11d1, 0x8b, 0xe3, 0x00, 0x00, 0xf8, 0x75, 0x4d, 0xa1);
			// Both arguments are by reference as the interop signature requires, and the result
			// comes back through the out parameter.
			tmpContainer.FindConnectionPoint(ref(tmpIID), out(tmpConnectionPoint));

			// The connection point is stored before the list is created. Both fields are set in
			// the same locked section, so no other accessor sees one without the other.
			m_DMonthViewEventsCP = tmpConnectionPoint;
			// A fresh list on every initialisation, so helpers from a torn-down connection are
			// never mixed with new ones.
			m_aDMonthViewEventsHelpers = new System.Collections.ArrayList();
		}

		/// <summary>
		/// The new modifier hides the inherited member of the same name, so subscriptions made
		/// through a MonthView reference go through these accessors and the connection point rather
		/// than through the base declaration.
		/// </summary>
		new public event DMonthViewEvents_OLEDragDropEventHandler OLEDragDrop
		{
			add
			{
				// All eighteen events share one connection point and one list, so every accessor
				// locks the same object. This keeps an add from running during a remove that is
				// clearing both fields.
				lock(this)
				{
					// Lazy setup: no connection point is looked up until someone subscribes to one
					// of the events.
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					// Each subscription gets its own sink object. Adding the same handler twice
					// therefore produces two helpers and two separate Advise registrations.
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					// Advise registers the helper with the COM object and returns the cookie that
					// Unadvise needs later. If Advise throws, the lock is released and the helper
					// is never added to the list, so the list stays as it was.
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					// Only this event's delegate field is assigned here, which lets the remove
					// accessor tell this event's helpers apart from helpers created for other
					// events.
					tmpSinkHelper.m_OLEDragDropDelegate = value;

					// The list keeps the helper and its cookie reachable, so it can be found and
					// unadvised when the handler is removed.
					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					// With no list, lastElement is -1 and the loop never runs, so removing a
					// handler before any subscription, or after teardown, does nothing.
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					// lastElement counts helpers for every event, not just this one. With a Click
					// helper and a KeyDown helper it is 1, so removing the Click handler leaves
					// the connection point alive for KeyDown.
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_OLEDragDropEventHandler multiCastDelegate = tmpSinkHelper.m_OLEDragDropDelegate;
						// Helpers made for other events leave this delegate field unassigned, so
						// the null test skips them. Delegate equality matches the same target and
						// method, and removing a handler that was never added matches nothing.
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							// The helper is taken out of the list first and then unadvised using
							// the cookie it kept since its add.
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							// lastElement was measured before RemoveAt. A value of 0 means this
							// was the only helper left for any event, so the list is now empty.
							if(lastElement == 0)
							{
								// Clearing the connection point makes the next add, for any of the
								// events, call InitDMonthViewEvents again.
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							// Only the first matching helper is removed. A handler added twice
							// needs two removes, and each one unadvises one cookie.
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// OLEDragOver repeats the OLEDragDrop pattern. Its helpers are told apart only by their
		/// m_OLEDragOverDelegate field.
		/// </summary>
		new public event DMonthViewEvents_OLEDragOverEventHandler OLEDragOver
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					// The cookie is stored before the delegate. Both are needed later: the
					// delegate to find the helper, and the cookie to unadvise it.
					tmpSinkHelper.m_OLEDragOverDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					// A null list gives -1 here, so the loop is skipped.
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_OLEDragOverEventHandler multiCastDelegate = tmpSinkHelper.m_OLEDragOverDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// OLECompleteDrag works the same way, with each subscription holding its own Advise
		/// cookie.
		/// </summary>
		new public event DMonthViewEvents_OLECompleteDragEventHandler OLECompleteDrag
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_OLECompleteDragDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_OLECompleteDragEventHandler multiCastDelegate = tmpSinkHelper.m_OLECompleteDragDelegate;
						// A helper whose completion delegate is unset belongs to another event and
						// is passed over.
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// OLESetData follows the shared add/remove scheme against the same connection point.
		/// </summary>
		new public event DMonthViewEvents_OLESetDataEventHandler OLESetData
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_OLESetDataDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_OLESetDataEventHandler multiCastDelegate = tmpSinkHelper.m_OLESetDataDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							// The connection point and list are cleared only when this removal
							// empties the shared list.
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// OLEGiveFeedback uses the same lazy initialisation, so subscribing here alone is enough
		/// to set up the connection point.
		/// </summary>
		new public event DMonthViewEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_OLEGiveFeedbackDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_OLEGiveFeedbackEventHandler multiCastDelegate = tmpSinkHelper.m_OLEGiveFeedbackDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// OLEStartDrag subscriptions each create and advise their own helper.
		/// </summary>
		new public event DMonthViewEvents_OLEStartDragEventHandler OLEStartDrag
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_OLEStartDragDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_OLEStartDragEventHandler multiCastDelegate = tmpSinkHelper.m_OLEStartDragDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							// If other events still have helpers, lastElement is above 0 and the
							// connection stays open.
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// MouseUp has the same accessor pair, keyed on m_MouseUpDelegate.
		/// </summary>
		new public event DMonthViewEvents_MouseUpEventHandler MouseUp
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_MouseUpDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_MouseUpEventHandler multiCastDelegate = tmpSinkHelper.m_MouseUpDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// MouseMove follows the same pattern. Each add performs a separate Advise call under the
		/// shared lock.
		/// </summary>
		new public event DMonthViewEvents_MouseMoveEventHandler MouseMove
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_MouseMoveDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_MouseMoveEventHandler multiCastDelegate = tmpSinkHelper.m_MouseMoveDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// MouseDown: same scheme, removal matched on m_MouseDownDelegate.
		/// </summary>
		new public event DMonthViewEvents_MouseDownEventHandler MouseDown
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_MouseDownDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_MouseDownEventHandler multiCastDelegate = tmpSinkHelper.m_MouseDownDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// KeyPress uses the shared connection point and helper list like the other events.
		/// </summary>
		new public event DMonthViewEvents_KeyPressEventHandler KeyPress
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_KeyPressDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_KeyPressEventHandler multiCastDelegate = tmpSinkHelper.m_KeyPressDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							// Removing the last KeyPress handler tears down the connection only if
							// no helper for any event remains.
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// KeyUp follows the same add and remove steps.
		/// </summary>
		new public event DMonthViewEvents_KeyUpEventHandler KeyUp
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_KeyUpDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_KeyUpEventHandler multiCastDelegate = tmpSinkHelper.m_KeyUpDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// KeyDown: same pattern, with equality checked against m_KeyDownDelegate.
		/// </summary>
		new public event DMonthViewEvents_KeyDownEventHandler KeyDown
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_KeyDownDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_KeyDownEventHandler multiCastDelegate = tmpSinkHelper.m_KeyDownDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// DblClick repeats the shared scheme. Double-click handlers are kept apart from Click
		/// handlers by their separate delegate fields.
		/// </summary>
		new public event DMonthViewEvents_DblClickEventHandler DblClick
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_DblClickDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_DblClickEventHandler multiCastDelegate = tmpSinkHelper.m_DblClickDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// Click subscriptions are advised and removed the same way.
		/// </summary>
		new public event DMonthViewEvents_ClickEventHandler Click
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_ClickDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_ClickEventHandler multiCastDelegate = tmpSinkHelper.m_ClickDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// SelChange follows the shared pattern.
		/// </summary>
		new public event DMonthViewEvents_SelChangeEventHandler SelChange
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_SelChangeDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_SelChangeEventHandler multiCastDelegate = tmpSinkHelper.m_SelChangeDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// GetDayBold works the same way. The accessors only register the delegate with a helper
		/// and return no value to the caller.
		/// </summary>
		new public event DMonthViewEvents_GetDayBoldEventHandler GetDayBold
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_GetDayBoldDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_GetDayBoldEventHandler multiCastDelegate = tmpSinkHelper.m_GetDayBoldDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// DateDblClick: same pattern, matched on m_DateDblClickDelegate.
		/// </summary>
		new public event DMonthViewEvents_DateDblClickEventHandler DateDblClick
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_DateDblClickDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_DateDblClickEventHandler multiCastDelegate = tmpSinkHelper.m_DateDblClickDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// DateClick, the last event here, has the same add and remove accessors.
		/// </summary>
		new public event DMonthViewEvents_DateClickEventHandler DateClick
		{
			add
			{
				lock(this)
				{
					if(m_DMonthViewEventsCP == null)
					{
						InitDMonthViewEvents();
					}

					int cookie = 0;
					DMonthViewEvents_SinkHelper tmpSinkHelper = new DMonthViewEvents_SinkHelper();
					m_DMonthViewEventsCP.Advise(tmpSinkHelper, out(cookie));
					tmpSinkHelper.m_dwCookie = cookie;
					tmpSinkHelper.m_DateClickDelegate = value;

					m_aDMonthViewEventsHelpers.Add(tmpSinkHelper);
				}
			}
			remove
			{
				lock(this)
				{
					// As in every remove accessor, this count covers helpers for all events and is
					// taken once, before any removal.
					int lastElement = (m_aDMonthViewEventsHelpers == null) ? -1 : m_aDMonthViewEventsHelpers.Count - 1;
					for(int i = 0; i <= lastElement; i++)
					{
						DMonthViewEvents_SinkHelper tmpSinkHelper = (DMonthViewEvents_SinkHelper) m_aDMonthViewEventsHelpers[i];
						DMonthViewEvents_DateClickEventHandler multiCastDelegate = tmpSinkHelper.m_DateClickDelegate;
						if ((multiCastDelegate != null) && (multiCastDelegate.Equals(value)))
						{
							m_aDMonthViewEventsHelpers.RemoveAt(i);
							m_DMonthViewEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if(lastElement == 0)
							{
								m_DMonthViewEventsCP = null;
								m_aDMonthViewEventsHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// The constructor does no setup. The connection point is looked up only when the first
		/// handler is added.
		/// </summary>
		public MonthView()
		{
		}
		/// <summary>
		/// Runs the object's finalization logic at once and then stops the garbage collector from
		/// running it a second time.
		/// </summary>
		public virtual void Dispose()
		{
			// C# does not allow Finalize to be called directly, so it is fetched from object by
			// reflection. NonPublic and Instance are needed because Finalize is a protected
			// instance method.
			typeof(object).GetMethod("Finalize", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(this, null);
			// This comes after the explicit call so the finalizer that has just run is not queued
			// to run again during collection.
			System.GC.SuppressFinalize(this);
		}
	}

}
