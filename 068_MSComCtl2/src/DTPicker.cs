/*
 * Connects .NET event subscriptions on the date-time picker to the COM connection-point protocol.
 * Each add_ accessor finds the events connection point through InitDDTPickerEvents if none is held
 * yet. It then creates a new DDTPickerEvents_SinkHelper, advises it to get a cookie, puts the
 * handler in that event's delegate field and keeps the helper in a shared list. Each remove_
 * accessor scans the list for the first helper with an equal delegate in the same field, removes
 * it and unadvises its cookie. When the last helper goes, both shared fields are cleared so the
 * next add_ starts over, and every accessor holds the instance monitor while it works.
 */
using System;
using System.Runtime.InteropServices;
namespace MSComCtl2
{
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	[System.Runtime.InteropServices.GuidAttribute("20dd1b9e-87c4-11d1-8be3-0000f8754da1")]
	public partial class DTPicker:__DTPicker, DDTPickerEvents_Event
	{
		/// <summary>
		/// Looks up the connection point for the events interface and starts a new, empty helper
		/// list, setting both shared fields together. The add_ accessors call it only when
		/// m_DDTPickerEventsCP is null and only while holding the instance lock.
		/// </summary>
		private void InitDDTPickerEvents()
		{
			System.Runtime.InteropServices.UCOMIConnectionPoint connectionPoint = null;
			// The cast goes through the COM wrapper, so it throws InvalidCastException if the
			// underlying object does not support the container interface.
			System.Runtime.InteropServices.UCOMIConnectionPointContainer container = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(this));
			// The 16 bytes go through the Guid byte-array constructor, which reads the first three
			// groups in little-endian order, so the bytes must stay exactly as written to name the
			// same interface.
			System.Guid eventsGuid = new System.Guid(new byte[]{157, 27, 221, 32, 196, 135, 209, 17, 139, 227, 0, 0, 248, 117, 77, 161});
			// The out parameter goes straight into m_DDTPickerEventsCP, and every add_ accessor
			// then calls Advise on it.
			container.FindConnectionPoint(ref eventsGuid, out connectionPoint);
			m_DDTPickerEventsCP = connectionPoint;
			// The list is always null when this runs, because the remove_ accessors clear it
			// together with the connection point, so no helpers are lost here.
			m_aDDTPickerEventsHelpers = new System.Collections.ArrayList();
		}
		/// <summary>
		/// Holds one sink helper for each add_ call, in the order they were added and across all
		/// events. It is null before the first add_ and again after the last helper is removed.
		/// </summary>
		private System.Collections.ArrayList m_aDDTPickerEventsHelpers;
		/// <summary>
		/// The connection point that all sink helpers are advised on. Null means no subscription is
		/// active, so the next add_ must call InitDDTPickerEvents first.
		/// </summary>
		private System.Runtime.InteropServices.UCOMIConnectionPoint m_DDTPickerEventsCP;
		/// <summary>
		/// Does no setup; the connection point is looked up only when the first event handler is
		/// added.
		/// </summary>
		public DTPicker()
		{
		}
		/// <summary>
		/// Only suppresses finalization. It does not unadvise helpers or clear the fields, so
		/// subscriptions stay registered until their remove_ accessors run.
		/// </summary>
		public virtual void Dispose()
		{
			System.GC.SuppressFinalize(this);
		}
		/// <summary>
		/// Subscribes one OLEDragDrop handler. Each call makes its own sink helper and cookie, so
		/// adding the same handler twice leaves two helpers in the list and two connections on the
		/// source.
		/// </summary>
		public override void add_OLEDragDrop(MSComCtl2.DDTPickerEvents_OLEDragDropEventHandler EventHandler)
		{
			// Locking the instance keeps the lazy setup, the Advise call and the list update of
			// one accessor from interleaving with another accessor on a different thread.
			System.Threading.Monitor.Enter(this);
			try
			{
				// Null here means either nothing was ever subscribed or the last helper was
				// removed; in both cases the list is null too, and both are recreated.
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				// A new helper is made every time and never reused, so each helper carries only
				// the one delegate field that this accessor sets.
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				// Advise hands the helper to the COM source and returns the cookie for this
				// connection; Unadvise later needs exactly this cookie.
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				// The cookie is kept on the helper itself, because the remove_ accessors read it
				// from there and keep no separate table.
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OLEDragDropDelegate = EventHandler;
				// The helper joins the list only after Advise returns, so if Advise throws, the
				// list never holds a helper without a valid cookie.
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				// Exit runs in finally, so an exception from InitDDTPickerEvents or Advise does
				// not leave the instance locked.
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes the first helper whose OLEDragDrop delegate equals the argument. A handler that
		/// was never added, or a call made when nothing is subscribed, changes nothing.
		/// </summary>
		public override void remove_OLEDragDrop(MSComCtl2.DDTPickerEvents_OLEDragDropEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// The count is read before any removal, and a null list counts as zero, so the
				// loop does not run when nothing is subscribed.
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					// Helpers made for other events leave this field null, and the null check
					// skips them. Equality is Delegate.Equals, so a different delegate instance
					// with the same target and method also matches.
					if(sinkHelper.m_OLEDragDropDelegate != null && sinkHelper.m_OLEDragDropDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						// Disconnects only this helper, using the cookie stored when it was added;
						// the other helpers keep their own connections.
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						// This tests the count from before the removal. With count 1 the list is
						// now empty, so both fields are cleared and the next add_ looks up the
						// connection point again. With count 3 the list drops to 2 and nothing is
						// cleared.
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						// Stops after one match, so one call removes one subscription and a
						// handler added twice needs two calls. Stopping also avoids indexing past
						// the shortened list, whose real size is now one less than count.
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Uses the same steps as add_OLEDragDrop but stores the handler in m_OLEDragOverDelegate;
		/// the new helper joins the one list shared by all events.
		/// </summary>
		public override void add_OLEDragOver(MSComCtl2.DDTPickerEvents_OLEDragOverEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OLEDragOverDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Matches only on m_OLEDragOverDelegate, so an equal delegate subscribed to a different
		/// event stays in place.
		/// </summary>
		public override void remove_OLEDragOver(MSComCtl2.DDTPickerEvents_OLEDragOverEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_OLEDragOverDelegate != null && sinkHelper.m_OLEDragOverDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						// Example: one OLEDragOver and one Click handler give count 2. Removing
						// the OLEDragOver handler keeps the Click helper and the connection point.
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds an OLECompleteDrag handler with its own helper and cookie, on the connection point
		/// shared by every event.
		/// </summary>
		public override void add_OLECompleteDrag(MSComCtl2.DDTPickerEvents_OLECompleteDragEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OLECompleteDragDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one OLECompleteDrag subscription. If it was the only helper in the list, the
		/// connection point and list are released as well.
		/// </summary>
		public override void remove_OLECompleteDrag(MSComCtl2.DDTPickerEvents_OLECompleteDragEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_OLECompleteDragDelegate != null && sinkHelper.m_OLECompleteDragDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds an OLESetData handler. A null handler is still advised and listed, and no remove_
		/// call can match it later, because the removal scan skips null fields.
		/// </summary>
		public override void add_OLESetData(MSComCtl2.DDTPickerEvents_OLESetDataEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OLESetDataDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// The scan walks every helper of every event, so its cost grows with the total number of
		/// subscriptions, not just the OLESetData ones.
		/// </summary>
		public override void remove_OLESetData(MSComCtl2.DDTPickerEvents_OLESetDataEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_OLESetDataDelegate != null && sinkHelper.m_OLESetDataDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds an OLEGiveFeedback handler; remove_OLEGiveFeedback later reads the cookie from the
		/// helper stored here.
		/// </summary>
		public override void add_OLEGiveFeedback(MSComCtl2.DDTPickerEvents_OLEGiveFeedbackEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OLEGiveFeedbackDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes the earliest-added equal OLEGiveFeedback handler, since the list keeps the order
		/// of adds and the scan starts at index 0.
		/// </summary>
		public override void remove_OLEGiveFeedback(MSComCtl2.DDTPickerEvents_OLEGiveFeedbackEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_OLEGiveFeedbackDelegate != null && sinkHelper.m_OLEGiveFeedbackDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds an OLEStartDrag handler; the instance lock stays held for the whole COM Advise
		/// call.
		/// </summary>
		public override void add_OLEStartDrag(MSComCtl2.DDTPickerEvents_OLEStartDragEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OLEStartDragDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one OLEStartDrag subscription. When no helper matches, the list and the
		/// connection point are left as they were.
		/// </summary>
		public override void remove_OLEStartDrag(MSComCtl2.DDTPickerEvents_OLEStartDragEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_OLEStartDragDelegate != null && sinkHelper.m_OLEStartDragDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds a MouseUp handler through a new sink helper whose m_MouseUpDelegate field holds it.
		/// </summary>
		public override void add_MouseUp(MSComCtl2.DDTPickerEvents_MouseUpEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_MouseUpDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one MouseUp subscription together with its COM connection, matching by delegate
		/// equality rather than by reference.
		/// </summary>
		public override void remove_MouseUp(MSComCtl2.DDTPickerEvents_MouseUpEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_MouseUpDelegate != null && sinkHelper.m_MouseUpDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds a MouseMove handler; each added handler is a separate COM connection, so three
		/// MouseMove handlers mean three advised helpers.
		/// </summary>
		public override void add_MouseMove(MSComCtl2.DDTPickerEvents_MouseMoveEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_MouseMoveDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one MouseMove handler. The others added for MouseMove stay advised, because only
		/// the first match is removed.
		/// </summary>
		public override void remove_MouseMove(MSComCtl2.DDTPickerEvents_MouseMoveEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_MouseMoveDelegate != null && sinkHelper.m_MouseMoveDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds a MouseDown handler, setting up the connection point first if no other subscription
		/// currently exists.
		/// </summary>
		public override void add_MouseDown(MSComCtl2.DDTPickerEvents_MouseDownEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_MouseDownDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one MouseDown subscription; subscriptions to other events are never affected by
		/// this scan.
		/// </summary>
		public override void remove_MouseDown(MSComCtl2.DDTPickerEvents_MouseDownEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_MouseDownDelegate != null && sinkHelper.m_MouseDownDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds a KeyPress handler through its own sink helper and cookie.
		/// </summary>
		public override void add_KeyPress(MSComCtl2.DDTPickerEvents_KeyPressEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_KeyPressDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one KeyPress handler. Calling it again with the same delegate removes the next
		/// matching helper, if there is one.
		/// </summary>
		public override void remove_KeyPress(MSComCtl2.DDTPickerEvents_KeyPressEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					// For a multicast delegate, Equals compares the whole invocation list, so only
					// a delegate with the same list of targets and methods matches.
					if(sinkHelper.m_KeyPressDelegate != null && sinkHelper.m_KeyPressDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds a KeyUp handler, storing it in m_KeyUpDelegate on a new helper.
		/// </summary>
		public override void add_KeyUp(MSComCtl2.DDTPickerEvents_KeyUpEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_KeyUpDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one KeyUp subscription and unadvises it; it clears the shared fields only if
		/// this helper was the last one in the list.
		/// </summary>
		public override void remove_KeyUp(MSComCtl2.DDTPickerEvents_KeyUpEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_KeyUpDelegate != null && sinkHelper.m_KeyUpDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds a KeyDown handler. This is separate from CallbackKeyDown, which has its own
		/// delegate field and accessors further down.
		/// </summary>
		public override void add_KeyDown(MSComCtl2.DDTPickerEvents_KeyDownEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_KeyDownDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one KeyDown handler, looking only at m_KeyDownDelegate and never at the
		/// CallbackKeyDown field.
		/// </summary>
		public override void remove_KeyDown(MSComCtl2.DDTPickerEvents_KeyDownEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_KeyDownDelegate != null && sinkHelper.m_KeyDownDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds a DblClick handler through its own advised sink helper.
		/// </summary>
		public override void add_DblClick(MSComCtl2.DDTPickerEvents_DblClickEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_DblClickDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one DblClick subscription matched by delegate equality.
		/// </summary>
		public override void remove_DblClick(MSComCtl2.DDTPickerEvents_DblClickEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_DblClickDelegate != null && sinkHelper.m_DblClickDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds a Click handler; its helper goes to the end of the shared list.
		/// </summary>
		public override void add_Click(MSComCtl2.DDTPickerEvents_ClickEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_ClickDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one Click subscription, then clears both shared fields if the list held only
		/// this helper.
		/// </summary>
		public override void remove_Click(MSComCtl2.DDTPickerEvents_ClickEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_ClickDelegate != null && sinkHelper.m_ClickDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				// Unadvise runs inside the try, so the lock is released even if the COM call
				// throws.
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds a FormatSize handler, kept in m_FormatSizeDelegate on a new helper.
		/// </summary>
		public override void add_FormatSize(MSComCtl2.DDTPickerEvents_FormatSizeEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_FormatSizeDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one FormatSize subscription; this is kept apart from Format, whose handlers sit
		/// in a different field.
		/// </summary>
		public override void remove_FormatSize(MSComCtl2.DDTPickerEvents_FormatSizeEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_FormatSizeDelegate != null && sinkHelper.m_FormatSizeDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds a Format handler through its own helper and cookie.
		/// </summary>
		public override void add_Format(MSComCtl2.DDTPickerEvents_FormatEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_FormatDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one Format handler, matching only on m_FormatDelegate.
		/// </summary>
		public override void remove_Format(MSComCtl2.DDTPickerEvents_FormatEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_FormatDelegate != null && sinkHelper.m_FormatDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds a DropDown handler, making the connection point first when no subscription is
		/// active.
		/// </summary>
		public override void add_DropDown(MSComCtl2.DDTPickerEvents_DropDownEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_DropDownDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one DropDown subscription. CloseUp handlers are kept in a different field and
		/// are not affected.
		/// </summary>
		public override void remove_DropDown(MSComCtl2.DDTPickerEvents_DropDownEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_DropDownDelegate != null && sinkHelper.m_DropDownDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds a CloseUp handler on its own advised sink helper.
		/// </summary>
		public override void add_CloseUp(MSComCtl2.DDTPickerEvents_CloseUpEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_CloseUpDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one CloseUp subscription and its COM connection.
		/// </summary>
		public override void remove_CloseUp(MSComCtl2.DDTPickerEvents_CloseUpEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_CloseUpDelegate != null && sinkHelper.m_CloseUpDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds a Change handler through a new helper and cookie.
		/// </summary>
		public override void add_Change(MSComCtl2.DDTPickerEvents_ChangeEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_ChangeDelegate = EventHandler;
				// Without this list entry, remove_Change could not find the cookie, and the
				// connection could never be unadvised.
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one Change subscription by scanning the shared list from the start.
		/// </summary>
		public override void remove_Change(MSComCtl2.DDTPickerEvents_ChangeEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_ChangeDelegate != null && sinkHelper.m_ChangeDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							// After the list is set to null here, the null check at the top of
							// every remove_ accessor makes later calls do nothing until a new
							// add_.
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Adds a CallbackKeyDown handler, setting up the connection point first if it is null.
		/// </summary>
		public override void add_CallbackKeyDown(MSComCtl2.DDTPickerEvents_CallbackKeyDownEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if(m_DDTPickerEventsCP == null)
				{
					InitDDTPickerEvents();
				}
				int cookie = 0;
				MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = new MSComCtl2.DDTPickerEvents_SinkHelper();
				m_DDTPickerEventsCP.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_CallbackKeyDownDelegate = EventHandler;
				m_aDDTPickerEventsHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Removes one CallbackKeyDown subscription; this field is separate from m_KeyDownDelegate.
		/// </summary>
		public override void remove_CallbackKeyDown(MSComCtl2.DDTPickerEvents_CallbackKeyDownEventHandler EventHandler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aDDTPickerEventsHelpers == null ? 0 : m_aDDTPickerEventsHelpers.Count;
				for(int index = 0; index < count; index++)
				{
					MSComCtl2.DDTPickerEvents_SinkHelper sinkHelper = ((MSComCtl2.DDTPickerEvents_SinkHelper)(m_aDDTPickerEventsHelpers[index]));
					if(sinkHelper.m_CallbackKeyDownDelegate != null && sinkHelper.m_CallbackKeyDownDelegate.Equals(EventHandler))
					{
						m_aDDTPickerEventsHelpers.RemoveAt(index);
						m_DDTPickerEventsCP.Unadvise(sinkHelper.m_dwCookie);
						if(count <= 1)
						{
							m_DDTPickerEventsCP = null;
							m_aDDTPickerEventsHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				// Exit pairs with the Enter at the top of this accessor, keeping the lock balanced
				// on every path out.
				System.Threading.Monitor.Exit(this);
			}
		}
	}
}
