/*
 * Connects the Animation control's COM event source to .NET events. Each time a handler is added
 * to one of the events, a new DAnimationEvents_SinkHelper is created. It is registered with the
 * control's connection point, and it keeps that one handler plus the cookie returned by the
 * registration. All add and remove accessors share the connection point and the list of helpers,
 * and they touch them only inside lock(this). Both are created lazily by the first add. Both are
 * set back to null when the last helper is removed, so a later add starts again.
 */
namespace MSComCtl2
{
	using System;
	using System.Collections;
	using System.Runtime.InteropServices;
	using stdole;

	/// <summary>
	/// Sink object that the connection point calls back through the DAnimationEvents interface.
	/// Each instance is registered separately, so every registered helper gets every event. Only
	/// the one delegate field set by the adding accessor is non-null, so the helper passes on just
	/// that event and quietly ignores the rest.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class DAnimationEvents_SinkHelper : DAnimationEvents
	{
		/// <summary>
		/// Each delegate field stays null unless the matching event's add accessor assigns it. The
		/// remove accessors compare against these fields to find the helper to unregister.
		/// </summary>
		public DAnimationEvents_OLEDragDropEventHandler m_OLEDragDropDelegate;

		public DAnimationEvents_OLEDragOverEventHandler m_OLEDragOverDelegate;

		public DAnimationEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate;

		public DAnimationEvents_OLESetDataEventHandler m_OLESetDataDelegate;

		public DAnimationEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;

		public DAnimationEvents_OLEStartDragEventHandler m_OLEStartDragDelegate;

		public DAnimationEvents_MouseUpEventHandler m_MouseUpDelegate;

		public DAnimationEvents_MouseMoveEventHandler m_MouseMoveDelegate;

		public DAnimationEvents_MouseDownEventHandler m_MouseDownDelegate;

		public DAnimationEvents_DblClickEventHandler m_DblClickDelegate;

		public DAnimationEvents_ClickEventHandler m_ClickDelegate;

		/// <summary>
		/// Cookie returned by Advise for this helper. The remove accessor passes it to Unadvise, so
		/// it must stay unchanged while the helper is registered.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// The drag-drop parameters are by ref, so a handler can write back values such as Effect,
		/// and the caller on the COM side sees them after the call returns.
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
		/// Same by-ref forwarding as OLEDragDrop, with the extra State argument passed on
		/// unchanged.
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

		/// <summary>
		/// Mouse events take their arguments by value, so nothing a handler does here flows back to
		/// the caller.
		/// </summary>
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
		/// When the delegate is null the call returns at once. This is the usual case, because a
		/// helper carries only one delegate.
		/// </summary>
		public void DblClick()
		{
			if (m_DblClickDelegate != null)
			{
				m_DblClickDelegate();
				return;
			}
		}

		public void Click()
		{
			if (m_ClickDelegate != null)
			{
				m_ClickDelegate();
				return;
			}
		}

		/// <summary>
		/// Internal, so only code in this assembly, such as the event accessors, creates helpers.
		/// Every delegate starts null and the cookie starts at 0 until Advise fills it in.
		/// </summary>
		internal DAnimationEvents_SinkHelper()
		{
			this.m_dwCookie = 0;
			this.m_OLEDragDropDelegate = null;
			this.m_OLEDragOverDelegate = null;
			this.m_OLECompleteDragDelegate = null;
			this.m_OLESetDataDelegate = null;
			this.m_OLEGiveFeedbackDelegate = null;
			this.m_OLEStartDragDelegate = null;
			this.m_MouseUpDelegate = null;
			this.m_MouseMoveDelegate = null;
			this.m_MouseDownDelegate = null;
			this.m_DblClickDelegate = null;
			this.m_ClickDelegate = null;
		}
	}

	[Guid("b09de715-87c1-11d1-8be3-0000f8754da1"), ClassInterface(ClassInterfaceType.None)]
	public partial class Animation : __Animation, DAnimationEvents_Event
	{
		/// <summary>
		/// One helper per added handler, in the order they were added. Null until the first add,
		/// and set back to null once the last helper is removed.
		/// </summary>
		private ArrayList m_aDAnimationEventsHelpers;
		/// <summary>
		/// Null means no subscription is active. Every add accessor checks it to decide whether
		/// InitDAnimationEvents must run first.
		/// </summary>
		private UCOMIConnectionPoint m_DAnimationEventsCP;

		/// <summary>
		/// Called only from add accessors while lock(this) is held, and only when the connection
		/// point is null. It looks up the event connection point and starts an empty helper list.
		/// </summary>
		private void InitDAnimationEvents()
		{
			UCOMIConnectionPoint cp = null;
			// A direct cast, so it throws InvalidCastException if the object does not implement
			// the connection point container interface.
			UCOMIConnectionPointContainer cpC = (UCOMIConnectionPointContainer)this;

			// Interface identifier passed to FindConnectionPoint. It selects which outgoing
			// interface's connection point is returned.
			Guid g = new Guid(new byte[] { 20, 231, 157, 176, 193, 135, 209, 17, 139, 227, 0, 0, 248, 117, 77, 161 });
			cpC.FindConnectionPoint(ref g, out cp);

			this.m_DAnimationEventsCP = cp;
			// A fresh list is created on each init. After a full teardown the old helpers are not
			// carried over.
			this.m_aDAnimationEventsHelpers = new ArrayList();
		}

		/// <summary>
		/// Every event below follows the same add and remove pattern and differs only in which
		/// delegate field of the helper it sets and compares.
		/// </summary>
		public event DAnimationEvents_OLEDragDropEventHandler OLEDragDrop
		{
			add
			{
				// Locking on this serializes all add and remove calls on this control instance.
				// This keeps the lazy init, the list and the teardown consistent.
				lock (this)
				{
					if (this.m_DAnimationEventsCP == null)
					{
						InitDAnimationEvents();
					}
					// A separate helper per handler means each subscription has its own cookie and
					// can be unregistered on its own.
					DAnimationEvents_SinkHelper sinkHelper = new DAnimationEvents_SinkHelper();
					int hr = 0;
					// Advise returns the connection cookie through the out parameter, here named
					// hr.
					this.m_DAnimationEventsCP.Advise(sinkHelper, out hr);
					// The delegate is assigned only after Advise returns. An event raised in
					// between reaches a helper whose delegates are all null, so it is ignored.
					sinkHelper.m_dwCookie = hr;
					sinkHelper.m_OLEDragDropDelegate = value;
					this.m_aDAnimationEventsHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					// A null list means nothing is subscribed. Count then becomes 0, the loop is
					// skipped and removing the handler does nothing.
					int count = this.m_aDAnimationEventsHelpers != null ? this.m_aDAnimationEventsHelpers.Count : 0;
					int i = 0;
					// The guard plus the do-while loop behaves like a plain for loop from 0 to
					// count.
					if (i < count)
					{
						do
						{
							DAnimationEvents_SinkHelper sinkHelper = (DAnimationEvents_SinkHelper)this.m_aDAnimationEventsHelpers[i];
							// Equals compares delegates by target and method, so a new delegate
							// built from the same method and target still matches.
							if (sinkHelper.m_OLEDragDropDelegate != null && sinkHelper.m_OLEDragDropDelegate.Equals(value))
							{
								// The helper is taken out of the list before Unadvise. If Unadvise
								// throws, the list no longer holds it.
								this.m_aDAnimationEventsHelpers.RemoveAt(i);
								this.m_DAnimationEventsCP.Unadvise(sinkHelper.m_dwCookie);
								// count was taken before RemoveAt, so a value of 1 means the list
								// is now empty. For example, with two handlers the first remove
								// keeps both fields; the second remove sees count 1 and clears
								// them, so the next add runs InitDAnimationEvents again.
								if (count <= 1)
								{
									this.m_DAnimationEventsCP = null;
									this.m_aDAnimationEventsHelpers = null;
								}
								// Only the first match is removed. A handler added twice has two
								// helpers and needs two removes.
								break;
							}
							i++;
						}
						while (i < count);
					}
				}
			}
		}

		/// <summary>
		/// Uses the same pattern as OLEDragDrop, keyed on the OLEDragOver delegate field.
		/// </summary>
		public event DAnimationEvents_OLEDragOverEventHandler OLEDragOver
		{
			add
			{
				lock (this)
				{
					if (this.m_DAnimationEventsCP == null)
					{
						InitDAnimationEvents();
					}
					DAnimationEvents_SinkHelper sinkHelper = new DAnimationEvents_SinkHelper();
					int hr = 0;
					this.m_DAnimationEventsCP.Advise(sinkHelper, out hr);
					sinkHelper.m_dwCookie = hr;
					sinkHelper.m_OLEDragOverDelegate = value;
					this.m_aDAnimationEventsHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					int count = this.m_aDAnimationEventsHelpers != null ? this.m_aDAnimationEventsHelpers.Count : 0;
					int i = 0;
					if (i < count)
					{
						do
						{
							DAnimationEvents_SinkHelper sinkHelper = (DAnimationEvents_SinkHelper)this.m_aDAnimationEventsHelpers[i];
							if (sinkHelper.m_OLEDragOverDelegate != null && sinkHelper.m_OLEDragOverDelegate.Equals(value))
							{
								this.m_aDAnimationEventsHelpers.RemoveAt(i);
								this.m_DAnimationEventsCP.Unadvise(sinkHelper.m_dwCookie);
								if (count <= 1)
								{
									this.m_DAnimationEventsCP = null;
									this.m_aDAnimationEventsHelpers = null;
								}
								break;
							}
							i++;
						}
						while (i < count);
					}
				}
			}
		}

		/// <summary>
		/// Uses the same pattern, keyed on the OLECompleteDrag delegate field.
		/// </summary>
		public event DAnimationEvents_OLECompleteDragEventHandler OLECompleteDrag
		{
			add
			{
				lock (this)
				{
					if (this.m_DAnimationEventsCP == null)
					{
						InitDAnimationEvents();
					}
					DAnimationEvents_SinkHelper sinkHelper = new DAnimationEvents_SinkHelper();
					int hr = 0;
					this.m_DAnimationEventsCP.Advise(sinkHelper, out hr);
					sinkHelper.m_dwCookie = hr;
					sinkHelper.m_OLECompleteDragDelegate = value;
					this.m_aDAnimationEventsHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					int count = this.m_aDAnimationEventsHelpers != null ? this.m_aDAnimationEventsHelpers.Count : 0;
					int i = 0;
					if (i < count)
					{
						do
						{
							DAnimationEvents_SinkHelper sinkHelper = (DAnimationEvents_SinkHelper)this.m_aDAnimationEventsHelpers[i];
							if (sinkHelper.m_OLECompleteDragDelegate != null && sinkHelper.m_OLECompleteDragDelegate.Equals(value))
							{
								this.m_aDAnimationEventsHelpers.RemoveAt(i);
								this.m_DAnimationEventsCP.Unadvise(sinkHelper.m_dwCookie);
								if (count <= 1)
								{
									this.m_DAnimationEventsCP = null;
									this.m_aDAnimationEventsHelpers = null;
								}
								break;
							}
							i++;
						}
						while (i < count);
					}
				}
			}
		}

		/// <summary>
		/// Uses the same pattern, keyed on the OLESetData delegate field.
		/// </summary>
		public event DAnimationEvents_OLESetDataEventHandler OLESetData
		{
			add
			{
				lock (this)
				{
					if (this.m_DAnimationEventsCP == null)
					{
						InitDAnimationEvents();
					}
					DAnimationEvents_SinkHelper sinkHelper = new DAnimationEvents_SinkHelper();
					int hr = 0;
					this.m_DAnimationEventsCP.Advise(sinkHelper, out hr);
					sinkHelper.m_dwCookie = hr;
					sinkHelper.m_OLESetDataDelegate = value;
					this.m_aDAnimationEventsHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					int count = this.m_aDAnimationEventsHelpers != null ? this.m_aDAnimationEventsHelpers.Count : 0;
					int i = 0;
					if (i < count)
					{
						do
						{
							DAnimationEvents_SinkHelper sinkHelper = (DAnimationEvents_SinkHelper)this.m_aDAnimationEventsHelpers[i];
							if (sinkHelper.m_OLESetDataDelegate != null && sinkHelper.m_OLESetDataDelegate.Equals(value))
							{
								this.m_aDAnimationEventsHelpers.RemoveAt(i);
								this.m_DAnimationEventsCP.Unadvise(sinkHelper.m_dwCookie);
								if (count <= 1)
								{
									this.m_DAnimationEventsCP = null;
									this.m_aDAnimationEventsHelpers = null;
								}
								break;
							}
							i++;
						}
						while (i < count);
					}
				}
			}
		}

		/// <summary>
		/// Uses the same pattern, keyed on the OLEGiveFeedback delegate field.
		/// </summary>
		public event DAnimationEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback
		{
			add
			{
				lock (this)
				{
					if (this.m_DAnimationEventsCP == null)
					{
						InitDAnimationEvents();
					}
					DAnimationEvents_SinkHelper sinkHelper = new DAnimationEvents_SinkHelper();
					int hr = 0;
					this.m_DAnimationEventsCP.Advise(sinkHelper, out hr);
					sinkHelper.m_dwCookie = hr;
					sinkHelper.m_OLEGiveFeedbackDelegate = value;
					this.m_aDAnimationEventsHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					int count = this.m_aDAnimationEventsHelpers != null ? this.m_aDAnimationEventsHelpers.Count : 0;
					int i = 0;
					if (i < count)
					{
						do
						{
							DAnimationEvents_SinkHelper sinkHelper = (DAnimationEvents_SinkHelper)this.m_aDAnimationEventsHelpers[i];
							if (sinkHelper.m_OLEGiveFeedbackDelegate != null && sinkHelper.m_OLEGiveFeedbackDelegate.Equals(value))
							{
								this.m_aDAnimationEventsHelpers.RemoveAt(i);
								this.m_DAnimationEventsCP.Unadvise(sinkHelper.m_dwCookie);
								if (count <= 1)
								{
									this.m_DAnimationEventsCP = null;
									this.m_aDAnimationEventsHelpers = null;
								}
								break;
							}
							i++;
						}
						while (i < count);
					}
				}
			}
		}

		/// <summary>
		/// Uses the same pattern, keyed on the OLEStartDrag delegate field.
		/// </summary>
		public event DAnimationEvents_OLEStartDragEventHandler OLEStartDrag
		{
			add
			{
				lock (this)
				{
					if (this.m_DAnimationEventsCP == null)
					{
						InitDAnimationEvents();
					}
					DAnimationEvents_SinkHelper sinkHelper = new DAnimationEvents_SinkHelper();
					int hr = 0;
					this.m_DAnimationEventsCP.Advise(sinkHelper, out hr);
					sinkHelper.m_dwCookie = hr;
					sinkHelper.m_OLEStartDragDelegate = value;
					this.m_aDAnimationEventsHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					int count = this.m_aDAnimationEventsHelpers != null ? this.m_aDAnimationEventsHelpers.Count : 0;
					int i = 0;
					if (i < count)
					{
						do
						{
							DAnimationEvents_SinkHelper sinkHelper = (DAnimationEvents_SinkHelper)this.m_aDAnimationEventsHelpers[i];
							if (sinkHelper.m_OLEStartDragDelegate != null && sinkHelper.m_OLEStartDragDelegate.Equals(value))
							{
								this.m_aDAnimationEventsHelpers.RemoveAt(i);
								this.m_DAnimationEventsCP.Unadvise(sinkHelper.m_dwCookie);
								if (count <= 1)
								{
									this.m_DAnimationEventsCP = null;
									this.m_aDAnimationEventsHelpers = null;
								}
								break;
							}
							i++;
						}
						while (i < count);
					}
				}
			}
		}

		/// <summary>
		/// Uses the same pattern, keyed on the MouseUp delegate field.
		/// </summary>
		public event DAnimationEvents_MouseUpEventHandler MouseUp
		{
			add
			{
				lock (this)
				{
					if (this.m_DAnimationEventsCP == null)
					{
						InitDAnimationEvents();
					}
					DAnimationEvents_SinkHelper sinkHelper = new DAnimationEvents_SinkHelper();
					int hr = 0;
					this.m_DAnimationEventsCP.Advise(sinkHelper, out hr);
					sinkHelper.m_dwCookie = hr;
					sinkHelper.m_MouseUpDelegate = value;
					this.m_aDAnimationEventsHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					int count = this.m_aDAnimationEventsHelpers != null ? this.m_aDAnimationEventsHelpers.Count : 0;
					int i = 0;
					if (i < count)
					{
						do
						{
							DAnimationEvents_SinkHelper sinkHelper = (DAnimationEvents_SinkHelper)this.m_aDAnimationEventsHelpers[i];
							if (sinkHelper.m_MouseUpDelegate != null && sinkHelper.m_MouseUpDelegate.Equals(value))
							{
								this.m_aDAnimationEventsHelpers.RemoveAt(i);
								this.m_DAnimationEventsCP.Unadvise(sinkHelper.m_dwCookie);
								if (count <= 1)
								{
									this.m_DAnimationEventsCP = null;
									this.m_aDAnimationEventsHelpers = null;
								}
								break;
							}
							i++;
						}
						while (i < count);
					}
				}
			}
		}

		/// <summary>
		/// Uses the same pattern, keyed on the MouseMove delegate field.
		/// </summary>
		public event DAnimationEvents_MouseMoveEventHandler MouseMove
		{
			add
			{
				lock (this)
				{
					if (this.m_DAnimationEventsCP == null)
					{
						InitDAnimationEvents();
					}
					DAnimationEvents_SinkHelper sinkHelper = new DAnimationEvents_SinkHelper();
					int hr = 0;
					this.m_DAnimationEventsCP.Advise(sinkHelper, out hr);
					sinkHelper.m_dwCookie = hr;
					sinkHelper.m_MouseMoveDelegate = value;
					this.m_aDAnimationEventsHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					int count = this.m_aDAnimationEventsHelpers != null ? this.m_aDAnimationEventsHelpers.Count : 0;
					int i = 0;
					if (i < count)
					{
						do
						{
							DAnimationEvents_SinkHelper sinkHelper = (DAnimationEvents_SinkHelper)this.m_aDAnimationEventsHelpers[i];
							if (sinkHelper.m_MouseMoveDelegate != null && sinkHelper.m_MouseMoveDelegate.Equals(value))
							{
								this.m_aDAnimationEventsHelpers.RemoveAt(i);
								this.m_DAnimationEventsCP.Unadvise(sinkHelper.m_dwCookie);
								if (count <= 1)
								{
									this.m_DAnimationEventsCP = null;
									this.m_aDAnimationEventsHelpers = null;
								}
								break;
							}
							i++;
						}
						while (i < count);
					}
				}
			}
		}

		/// <summary>
		/// Uses the same pattern, keyed on the MouseDown delegate field.
		/// </summary>
		public event DAnimationEvents_MouseDownEventHandler MouseDown
		{
			add
			{
				lock (this)
				{
					if (this.m_DAnimationEventsCP == null)
					{
						InitDAnimationEvents();
					}
					DAnimationEvents_SinkHelper sinkHelper = new DAnimationEvents_SinkHelper();
					int hr = 0;
					this.m_DAnimationEventsCP.Advise(sinkHelper, out hr);
					sinkHelper.m_dwCookie = hr;
					sinkHelper.m_MouseDownDelegate = value;
					this.m_aDAnimationEventsHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					int count = this.m_aDAnimationEventsHelpers != null ? this.m_aDAnimationEventsHelpers.Count : 0;
					int i = 0;
					if (i < count)
					{
						do
						{
							DAnimationEvents_SinkHelper sinkHelper = (DAnimationEvents_SinkHelper)this.m_aDAnimationEventsHelpers[i];
							if (sinkHelper.m_MouseDownDelegate != null && sinkHelper.m_MouseDownDelegate.Equals(value))
							{
								this.m_aDAnimationEventsHelpers.RemoveAt(i);
								this.m_DAnimationEventsCP.Unadvise(sinkHelper.m_dwCookie);
								if (count <= 1)
								{
									this.m_DAnimationEventsCP = null;
									this.m_aDAnimationEventsHelpers = null;
								}
								break;
							}
							i++;
						}
						while (i < count);
					}
				}
			}
		}

		/// <summary>
		/// Uses the same pattern, keyed on the DblClick delegate field.
		/// </summary>
		public event DAnimationEvents_DblClickEventHandler DblClick
		{
			add
			{
				lock (this)
				{
					if (this.m_DAnimationEventsCP == null)
					{
						InitDAnimationEvents();
					}
					DAnimationEvents_SinkHelper sinkHelper = new DAnimationEvents_SinkHelper();
					int hr = 0;
					this.m_DAnimationEventsCP.Advise(sinkHelper, out hr);
					sinkHelper.m_dwCookie = hr;
					sinkHelper.m_DblClickDelegate = value;
					this.m_aDAnimationEventsHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					int count = this.m_aDAnimationEventsHelpers != null ? this.m_aDAnimationEventsHelpers.Count : 0;
					int i = 0;
					if (i < count)
					{
						do
						{
							DAnimationEvents_SinkHelper sinkHelper = (DAnimationEvents_SinkHelper)this.m_aDAnimationEventsHelpers[i];
							if (sinkHelper.m_DblClickDelegate != null && sinkHelper.m_DblClickDelegate.Equals(value))
							{
								this.m_aDAnimationEventsHelpers.RemoveAt(i);
								this.m_DAnimationEventsCP.Unadvise(sinkHelper.m_dwCookie);
								if (count <= 1)
								{
									this.m_DAnimationEventsCP = null;
									this.m_aDAnimationEventsHelpers = null;
								}
								break;
							}
							i++;
						}
						while (i < count);
					}
				}
			}
		}

		/// <summary>
		/// Uses the same pattern, keyed on the Click delegate field.
		/// </summary>
		public event DAnimationEvents_ClickEventHandler Click
		{
			add
			{
				lock (this)
				{
					if (this.m_DAnimationEventsCP == null)
					{
						InitDAnimationEvents();
					}
					DAnimationEvents_SinkHelper sinkHelper = new DAnimationEvents_SinkHelper();
					int hr = 0;
					// Each handler added to Click costs one Advise round trip to the control, just
					// like every other event.
					this.m_DAnimationEventsCP.Advise(sinkHelper, out hr);
					sinkHelper.m_dwCookie = hr;
					sinkHelper.m_ClickDelegate = value;
					this.m_aDAnimationEventsHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					int count = this.m_aDAnimationEventsHelpers != null ? this.m_aDAnimationEventsHelpers.Count : 0;
					int i = 0;
					if (i < count)
					{
						do
						{
							DAnimationEvents_SinkHelper sinkHelper = (DAnimationEvents_SinkHelper)this.m_aDAnimationEventsHelpers[i];
							if (sinkHelper.m_ClickDelegate != null && sinkHelper.m_ClickDelegate.Equals(value))
							{
								this.m_aDAnimationEventsHelpers.RemoveAt(i);
								this.m_DAnimationEventsCP.Unadvise(sinkHelper.m_dwCookie);
								// As in the other events, the shared fields are cleared only when
								// the removed helper was the last one in the list, whatever event
								// it belonged to.
								if (count <= 1)
								{
									this.m_DAnimationEventsCP = null;
									this.m_aDAnimationEventsHelpers = null;
								}
								break;
							}
							i++;
						}
						while (i < count);
					}
				}
			}
		}

		/// <summary>
		/// No event state is set up here. The connection point and helper list are created on the
		/// first handler add.
		/// </summary>
		public Animation()
		{
		}

		/// <summary>
		/// Virtual, so code deriving from this class can extend disposal.
		/// </summary>
		public virtual void Dispose()
		{
			// Looks up the non-public instance Finalize method declared on object and invokes it
			// on this instance through reflection.
			typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).Invoke(this, null);
			// Called after the explicit Finalize call, so the garbage collector does not queue
			// this object for finalization again.
			GC.SuppressFinalize(this);
		}
	}
}
