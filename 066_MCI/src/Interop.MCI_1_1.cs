/*
 * Connects .NET handlers to a COM object's event source through a connection point. Each add
 * method creates a new sink helper, fills the one delegate slot for its event, registers the
 * helper with Advise, and stores the returned cookie and the helper in a shared list. The
 * connection point and the list are created by InitDmciEvents on the first subscription and set
 * back to null when the last listed helper is removed, so the next subscription looks up the
 * connection point again. Each remove method finds the first listed helper whose slot for its
 * event equals the handler, takes it out of the list and unadvises its cookie. All add and remove
 * methods lock on the instance, and Dispose runs finalization at once through reflection.
 */
namespace MCI
{
    using System;
    using System.Runtime.InteropServices;
    
    
    [System.Runtime.InteropServices.GuidAttribute("c1a8af25-1257-101b-8fb0-0020af039ca3")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public partial class MMControl : __MMControl, DmciEvents_Event {
        
        /// <summary>
        /// Holds one sink helper per active subscription, for all events together, in the order
        /// they were added. It is null until the first add and becomes null again after the last
        /// remove. Remove methods scan it from the front, so when a handler was added more than
        /// once the earliest helper is removed first.
        /// </summary>
        private System.Collections.ArrayList m_aDmciEventsHelpers;
        
        /// <summary>
        /// The connection point on which every listed helper is advised. The add methods test it
        /// for null to decide whether InitDmciEvents must run. Remove methods clear it together
        /// with the list once no helper is left.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_DmciEventsCP;
        
        /// <summary>
        /// Finds the connection point and starts an empty helper list. It is called only from add
        /// methods, inside their lock, while the connection point is null. If it ran while helpers
        /// were listed, the new list would replace theirs and their cookies would no longer be
        /// reachable for Unadvise.
        /// </summary>
        private void InitDmciEvents() {
            System.Runtime.InteropServices.UCOMIConnectionPoint pCP = null;
            // The cast asks this object for its connection-point container interface. If the
            // object does not provide that interface, the cast throws before either field is
            // changed.
            System.Runtime.InteropServices.UCOMIConnectionPointContainer pCPC = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(this));
            // The event interface id is built from a fixed 16-byte array and passed by reference
            // to FindConnectionPoint.
            System.Guid g = new System.Guid(new byte[] { 39, 175, 168, 193, 87, 18, 27, 16, 143, 176, 0, 32, 175, 3, 156, 163 });
            // If the lookup fails, the call throws and both fields keep their earlier null values,
            // so the next add attempt tries the lookup again.
            pCPC.FindConnectionPoint(ref g, out pCP);
            m_DmciEventsCP = pCP;
            // A fresh empty list. In the shown code the list and the connection point are set
            // together here and cleared together in the remove methods, which lets a remove method
            // treat a null list as having no subscriptions.
            m_aDmciEventsHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Subscribes a drag-drop handler by giving it its own sink helper registered on the shared
        /// connection point. The cookie stored in the helper is what remove_OLEDragDrop later
        /// passes to Unadvise to end exactly this registration.
        /// </summary>
        public override void add_OLEDragDrop(DmciEvents_OLEDragDropEventHandler handler) {
            // Locks on the instance so that the lazy setup, the Advise call and the list update
            // act as one step with respect to every other add and remove method here. Any other
            // code that locks on the same object waits on the same lock.
            System.Threading.Monitor.Enter(this);
            try {
                // A null connection point means nothing has been subscribed since construction, or
                // the last subscription was removed. In both cases InitDmciEvents rebuilds the
                // connection point and an empty list.
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the helper with the event source and returns a cookie for this
                // registration. If it throws, the finally block releases the lock and the helper
                // is never listed, while the connection point set up above stays in place with an
                // empty list.
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only the drag-drop slot of this helper is set here. Remove methods for other
                // events skip this helper as long as their own slot on it is null.
                helper.m_OLEDragDropDelegate = handler;
                // The helper is listed only after Advise has returned, so each listed helper
                // carries the cookie from its own registration.
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes by finding the first listed helper whose drag-drop delegate equals the
        /// handler, removing it from the list and unadvising its cookie. If no helper matches, or
        /// nothing was ever subscribed, the method returns with no change.
        /// </summary>
        public override void remove_OLEDragDrop(DmciEvents_OLEDragDropEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // The count is read once. A null list gives 0, so the loop does not run and
                // Unadvise is never reached without a connection point.
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    // Helpers made by other adders have no drag-drop delegate, so this test skips
                    // them before Equals is called on a null reference.
                    if ((helper.m_OLEDragDropDelegate != null)) {
                        // Delegate equality compares target and method, so a newly created
                        // delegate for the same method on the same object matches the one passed
                        // to add.
                        if (helper.m_OLEDragDropDelegate.Equals(handler)) {
                            // The helper leaves the list before Unadvise runs. If Unadvise throws,
                            // the helper is already gone from the list, the reset below is
                            // skipped, and the exception passes out through the finally block.
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            // count is the size before RemoveAt, so 1 means the list is now empty.
                            // Example: with one helper, count is 1 and the helper matches at i =
                            // 0. It is removed and unadvised, both fields become null, and the
                            // next add calls InitDmciEvents again.
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            // Leaving at once keeps the loop from reading shifted indices against
                            // the stale count. It also means one call removes at most one helper,
                            // even when the handler was added several times.
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a drag-over handler through a new helper. Adding the same handler twice
        /// creates two helpers with two cookies, and each one needs its own remove call.
        /// </summary>
        public override void add_OLEDragOver(DmciEvents_OLEDragOverEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // The lookup runs only on the first subscription after construction, or after the
                // list has been emptied.
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                // The cookie is kept in the helper so that the matching remove can unadvise this
                // one registration without asking the event source.
                helper.m_dwCookie = cookie;
                helper.m_OLEDragOverDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one drag-over subscription. Example: a drag-drop helper sits at index 0 and a
        /// drag-over helper at index 1, so count is 2. Index 0 is skipped because its drag-over
        /// slot is null. Index 1 matches and is removed and unadvised, and since count is 2 the
        /// connection point and list are kept.
        /// </summary>
        public override void remove_OLEDragOver(DmciEvents_OLEDragOverEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_OLEDragOverDelegate != null)) {
                        if (helper.m_OLEDragOverDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            // The cookie recorded by add_OLEDragOver tells the connection point
                            // which registration to drop.
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers a complete-drag handler. The lock is held across Advise, so a concurrent
        /// remove cannot clear the connection point between the null test and its use.
        /// </summary>
        public override void add_OLECompleteDrag(DmciEvents_OLECompleteDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                // Each call registers a separate sink, so n complete-drag handlers mean n
                // registrations on the same connection point, not one shared sink.
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLECompleteDragDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first helper whose complete-drag delegate equals the handler. A handler that
        /// was never added, or was already removed, leaves the list and the connection point
        /// untouched.
        /// </summary>
        public override void remove_OLECompleteDrag(DmciEvents_OLECompleteDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_OLECompleteDragDelegate != null)) {
                        if (helper.m_OLECompleteDragDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            // When this was the only listed helper, the object returns to its
                            // state before any subscription, with both fields null.
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a set-data handler. Every subscription, whatever its event, goes into the one
        /// shared list, so the list length counts subscriptions across all events.
        /// </summary>
        public override void add_OLESetData(DmciEvents_OLESetDataEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLESetDataDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a set-data handler. Because the emptiness test uses the shared list, removing
        /// the last set-data handler keeps the connection point while handlers for any other event
        /// are still listed.
        /// </summary>
        public override void remove_OLESetData(DmciEvents_OLESetDataEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_OLESetDataDelegate != null)) {
                        if (helper.m_OLESetDataDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            // Example: a set-data helper and a play-click helper are listed, so
                            // count is 2. Removing the set-data handler leaves count at 2 in this
                            // test, and the connection point stays.
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a give-feedback handler under the instance lock. Monitor.Exit in the finally block
        /// runs on both normal return and exception, so a failing lookup or Advise releases the
        /// lock.
        /// </summary>
        public override void add_OLEGiveFeedback(DmciEvents_OLEGiveFeedbackEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLEGiveFeedbackDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Scans for a give-feedback match. Example: three give-feedback helpers hold H1, H2 and
        /// H1. Removing H1 takes index 0 only, leaving H2 and H1 listed and the connection point
        /// still set.
        /// </summary>
        public override void remove_OLEGiveFeedback(DmciEvents_OLEGiveFeedbackEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_OLEGiveFeedbackDelegate != null)) {
                        if (helper.m_OLEGiveFeedbackDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            // Unadvise uses the cookie saved when this particular helper was
                            // advised.
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a start-drag handler. The null test is on the connection point rather than the
        /// list; after a full removal both are null, so the test and the list creation stay in
        /// step.
        /// </summary>
        public override void add_OLEStartDrag(DmciEvents_OLEStartDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLEStartDragDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a start-drag handler. Only start-drag slots are compared, so helpers created by
        /// other adders are skipped even when their handlers point to the same method.
        /// </summary>
        public override void remove_OLEStartDrag(DmciEvents_OLEStartDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_OLEStartDragDelegate != null)) {
                        if (helper.m_OLEStartDragDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            // A count above 1 means other helpers remain listed, and they still
                            // need the connection point for their own Unadvise calls later.
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a prev-completed handler with the same steps as the other adders: lazy setup,
        /// Advise, cookie, delegate slot, then list.
        /// </summary>
        public override void add_PrevCompleted(DmciEvents_PrevCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                // The initial 0 is always overwritten, because Advise assigns its out argument.
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_PrevCompletedDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a prev-completed handler. The count read at the start can serve as the loop
        /// bound only because the loop breaks right after its single RemoveAt.
        /// </summary>
        public override void remove_PrevCompleted(DmciEvents_PrevCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_PrevCompletedDelegate != null)) {
                        if (helper.m_PrevCompletedDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            // Unadvise runs while the lock is still held, so no add can advise a
                            // new helper on a connection point that is about to be cleared.
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an eject-completed handler. After a full removal, this call looks up the connection
        /// point again and the new registration gets a fresh cookie from Advise.
        /// </summary>
        public override void add_EjectCompleted(DmciEvents_EjectCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The delegate is stored after Advise, on a helper the event source already holds.
                helper.m_EjectCompletedDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes an eject-completed handler. Passing null matches nothing, because equality with
        /// null is false for the non-null delegates that reach the comparison, so the list is left
        /// as it was.
        /// </summary>
        public override void remove_EjectCompleted(DmciEvents_EjectCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_EjectCompletedDelegate != null)) {
                        if (helper.m_EjectCompletedDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            // On the last removal, both fields are cleared only after Unadvise has
                            // returned normally.
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a record-completed handler. Each call allocates its own helper, so the list grows
        /// by exactly one entry when Advise succeeds and by none when it throws.
        /// </summary>
        public override void add_RecordCompleted(DmciEvents_RecordCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_RecordCompletedDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a record-completed handler by delegate equality rather than by cookie. A caller
        /// never sees the cookie, so the stored delegate is the only key it can supply.
        /// </summary>
        public override void remove_RecordCompleted(DmciEvents_RecordCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_RecordCompletedDelegate != null)) {
                        if (helper.m_RecordCompletedDelegate.Equals(handler)) {
                            // RemoveAt(i) shifts later helpers down by one. The break that follows
                            // keeps the loop from skipping or misreading them.
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a stop-completed handler. Because Monitor locks are reentrant, a handler added from
        /// code that already holds this instance's lock on the same thread proceeds without
        /// blocking.
        /// </summary>
        public override void add_StopCompleted(DmciEvents_StopCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only the stop-completed slot is filled, which ties this helper to this one event
                // for removal purposes.
                helper.m_StopCompletedDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a stop-completed handler. Helpers are tested in insertion order, so among equal
        /// handlers the one subscribed first is the one removed.
        /// </summary>
        public override void remove_StopCompleted(DmciEvents_StopCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_StopCompletedDelegate != null)) {
                        if (helper.m_StopCompletedDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // Resetting the connection point to null makes the next add repeat
                                // the container lookup instead of reusing the released connection
                                // point.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a step-completed handler. The lazy setup inside the lock ensures that only one
        /// InitDmciEvents runs even if several threads subscribe at once.
        /// </summary>
        public override void add_StepCompleted(DmciEvents_StepCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The handler reference is stored as given; the helper created above is dedicated
                // to it.
                helper.m_StepCompletedDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a step-completed handler. Example: the list is [StepCompleted H, Done D] and H
        /// is removed, so count is 2. i = 0 matches, the list becomes [Done D], and the connection
        /// point stays for D.
        /// </summary>
        public override void remove_StepCompleted(DmciEvents_StepCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_StepCompletedDelegate != null)) {
                        if (helper.m_StepCompletedDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // Clearing the list reference, not just emptying it, is what the
                                // next add relies on when it sees a null connection point and
                                // rebuilds both fields.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a back-completed handler. If InitDmciEvents throws here, nothing is advised or
        /// listed, and the lock is released by the finally block.
        /// </summary>
        public override void add_BackCompleted(DmciEvents_BackCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                // The cookie links this helper to its registration; remove_BackCompleted depends
                // on it, since it never asks the connection point which sinks are present.
                helper.m_dwCookie = cookie;
                helper.m_BackCompletedDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a back-completed handler. With a null list, count is 0 and the method does
        /// nothing, even though the connection point is also null at that time.
        /// </summary>
        public override void remove_BackCompleted(DmciEvents_BackCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_BackCompletedDelegate != null)) {
                        if (helper.m_BackCompletedDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            // At most one helper is removed per call.
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a pause-completed handler through a dedicated sink helper advised on the shared
        /// connection point.
        /// </summary>
        public override void add_PauseCompleted(DmciEvents_PauseCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                // The helper keeps its own cookie, so subscriptions for different events never
                // share or overwrite each other's registration.
                helper.m_dwCookie = cookie;
                helper.m_PauseCompletedDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a pause-completed handler. Example: if only a play-click helper is listed, count
        /// is 1, but its pause-completed slot is null, so nothing matches and the connection point
        /// is not cleared.
        /// </summary>
        public override void remove_PauseCompleted(DmciEvents_PauseCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_PauseCompletedDelegate != null)) {
                        if (helper.m_PauseCompletedDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            // The matching helper's cookie ends its registration; the other listed
                            // helpers keep theirs.
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a play-completed handler. The list is only created by InitDmciEvents, so the Add
        /// call below relies on the null test above having run first.
        /// </summary>
        public override void add_PlayCompleted(DmciEvents_PlayCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_PlayCompletedDelegate = handler;
                // The list holds strong references to the helpers, keeping each one alive until
                // its remove call takes it out.
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a play-completed handler by scanning the shared list under the instance lock, so
        /// the list cannot change between the count read and the RemoveAt.
        /// </summary>
        public override void remove_PlayCompleted(DmciEvents_PlayCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_PlayCompletedDelegate != null)) {
                        if (helper.m_PlayCompletedDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            // count equal to 1 covers only the case where the matched helper was
                            // the sole entry; any other listed helper keeps the fields alive.
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a next-completed handler. Two different handlers added here give two helpers;
        /// removing one does not affect the other.
        /// </summary>
        public override void add_NextCompleted(DmciEvents_NextCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only the next-completed slot is written on this new helper.
                helper.m_NextCompletedDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a next-completed handler. A handler added for another event cannot be removed
        /// here, because the delegate types differ and equality between them is false.
        /// </summary>
        public override void remove_NextCompleted(DmciEvents_NextCompletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_NextCompletedDelegate != null)) {
                        if (helper.m_NextCompletedDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            // Unadvise comes after RemoveAt, so the list no longer references a
                            // helper whose registration is being dropped.
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a status-update handler. Because each subscription is a separate registration, the
        /// event source calls every advised sink on its own.
        /// </summary>
        public override void add_StatusUpdate(DmciEvents_StatusUpdateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The status-update delegate sits in its own slot on the helper; other slots are
                // not written by this method.
                helper.m_StatusUpdateDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a status-update handler. If the same handler was added twice, two calls are
        /// needed; after the first, one helper and one registration remain.
        /// </summary>
        public override void remove_StatusUpdate(DmciEvents_StatusUpdateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_StatusUpdateDelegate != null)) {
                        if (helper.m_StatusUpdateDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // After this reset the object holds no connection point until the
                                // next subscription of any event.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an eject-lost-focus handler, first ensuring the connection point exists under the
        /// lock.
        /// </summary>
        public override void add_EjectLostFocus(DmciEvents_EjectLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The eject-lost-focus slot is the only one set here, and remove_EjectLostFocus
                // checks only that slot.
                helper.m_EjectLostFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes an eject-lost-focus handler. Example: a list of [EjectLostFocus A,
        /// EjectLostFocus B] and a remove of B gives count 2. Index 0 is not equal, index 1
        /// matches, leaving [A].
        /// </summary>
        public override void remove_EjectLostFocus(DmciEvents_EjectLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_EjectLostFocusDelegate != null)) {
                        if (helper.m_EjectLostFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            // count is the length before removal; testing the current Count here
                            // would give 0 instead of 1 for the same case.
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an eject-got-focus handler. A handler subscribed both here and for eject-lost-focus
        /// creates two helpers with separate cookies.
        /// </summary>
        public override void add_EjectGotFocus(DmciEvents_EjectGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The got-focus handler is held only in this slot of this helper.
                helper.m_EjectGotFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes an eject-got-focus handler by delegate equality, releasing one registration at
        /// most.
        /// </summary>
        public override void remove_EjectGotFocus(DmciEvents_EjectGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_EjectGotFocusDelegate != null)) {
                        if (helper.m_EjectGotFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            // Unadvising uses the cookie stored at add time. If that value were
                            // not kept in the helper, no registration could be ended individually.
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a record-lost-focus handler. A failure in Advise after lazy setup leaves a
        /// connection point and an empty list, and the next add reuses them without a new lookup.
        /// </summary>
        public override void add_RecordLostFocus(DmciEvents_RecordLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // This slot is what remove_RecordLostFocus inspects; the others are left as they
                // are.
                helper.m_RecordLostFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a record-lost-focus handler. When no helper matches, the loop simply runs out
        /// and neither field changes.
        /// </summary>
        public override void remove_RecordLostFocus(DmciEvents_RecordLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_RecordLostFocusDelegate != null)) {
                        if (helper.m_RecordLostFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            // When the emptied list was the last one, both fields return to null
                            // together.
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a record-got-focus handler as one new helper and one new registration.
        /// </summary>
        public override void add_RecordGotFocus(DmciEvents_RecordGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The delegate is attached to the helper after Advise; the helper is the same
                // object the connection point now holds.
                helper.m_RecordGotFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a record-got-focus handler. Example: with [RecordGotFocus X] only, count is 1
        /// and X matches at 0. It is removed and unadvised, and both fields are cleared.
        /// </summary>
        public override void remove_RecordGotFocus(DmciEvents_RecordGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_RecordGotFocusDelegate != null)) {
                        if (helper.m_RecordGotFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            // This branch runs only when the sole listed helper was the one just
                            // removed.
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a stop-got-focus handler. All adders share one lock and one list, so subscriptions
        /// to different events are serialized with each other too.
        /// </summary>
        public override void add_StopGotFocus(DmciEvents_StopGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The stop-got-focus slot carries the handler; the remove method for this event
                // keys on it.
                helper.m_StopGotFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a stop-got-focus handler, stopping at the first equal delegate found.
        /// </summary>
        public override void remove_StopGotFocus(DmciEvents_StopGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_StopGotFocusDelegate != null)) {
                        if (helper.m_StopGotFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            // The connection point still exists here, because it is cleared only
                            // after this call, and only on the last removal.
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a stop-lost-focus handler with its own helper and cookie.
        /// </summary>
        public override void add_StopLostFocus(DmciEvents_StopLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only this event's slot is set, keeping the helper invisible to remove methods of
                // every other event.
                helper.m_StopLostFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a stop-lost-focus handler. The lock is released in finally even if Unadvise
        /// throws partway through.
        /// </summary>
        public override void remove_StopLostFocus(DmciEvents_StopLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_StopLostFocusDelegate != null)) {
                        if (helper.m_StopLostFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // The connection point is dropped only once the list is empty.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a step-lost-focus handler. Like every adder, it tests the connection point for null
        /// and initializes lazily before advising.
        /// </summary>
        public override void add_StepLostFocus(DmciEvents_StepLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The handler goes into the step-lost-focus slot; it is not combined with earlier
                // handlers into one delegate, since each subscription has its own helper.
                helper.m_StepLostFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a step-lost-focus handler. Helpers for other events listed earlier are passed
        /// over by the null test on this slot.
        /// </summary>
        public override void remove_StepLostFocus(DmciEvents_StepLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_StepLostFocusDelegate != null)) {
                        if (helper.m_StepLostFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            // The stored cookie ends this registration alone; the other helpers
                            // stay advised.
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a step-got-focus handler. The new helper is appended, so it comes after all earlier
        /// subscriptions in scan order.
        /// </summary>
        public override void add_StepGotFocus(DmciEvents_StepGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Setting this slot is what later lets remove_StepGotFocus find the helper.
                helper.m_StepGotFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a step-got-focus handler, leaving every other listed helper in its relative
        /// order.
        /// </summary>
        public override void remove_StepGotFocus(DmciEvents_StepGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_StepGotFocusDelegate != null)) {
                        if (helper.m_StepGotFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // The list is dropped together with the connection point, so no
                                // stale, empty list survives into the next subscription.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a back-lost-focus handler. This method performs its own lazy setup, so it may be
        /// the first subscription on the object.
        /// </summary>
        public override void add_BackLostFocus(DmciEvents_BackLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only the back-lost-focus slot holds the handler.
                helper.m_BackLostFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a back-lost-focus handler. Example: with [BackLostFocus A, BackGotFocus B,
        /// BackLostFocus A], removing A takes index 0, leaving [BackGotFocus B, BackLostFocus A].
        /// </summary>
        public override void remove_BackLostFocus(DmciEvents_BackLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_BackLostFocusDelegate != null)) {
                        if (helper.m_BackLostFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // A count of 1 at entry, followed by a match, is the only route to
                                // this reset.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a back-got-focus handler; a later remove with an equal delegate ends this
        /// registration.
        /// </summary>
        public override void add_BackGotFocus(DmciEvents_BackGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The got-focus slot for the back button holds the handler; other slots are not
                // written here.
                helper.m_BackGotFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a back-got-focus handler. If the list is null because everything was removed,
        /// the method returns at once.
        /// </summary>
        public override void remove_BackGotFocus(DmciEvents_BackGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_BackGotFocusDelegate != null)) {
                        if (helper.m_BackGotFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // On the final removal, the cleared fields make the next adder
                                // look up the connection point again.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a pause-lost-focus handler. The add completes only after Advise succeeds, so a
        /// thrown exception means no subscription was recorded.
        /// </summary>
        public override void add_PauseLostFocus(DmciEvents_PauseLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The pause-lost-focus slot is the key remove_PauseLostFocus compares.
                helper.m_PauseLostFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a pause-lost-focus handler, matching by delegate equality on that slot only.
        /// </summary>
        public override void remove_PauseLostFocus(DmciEvents_PauseLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_PauseLostFocusDelegate != null)) {
                        if (helper.m_PauseLostFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            // Unadvise tells the event source to stop calling this helper; the
                            // helper has already left the list.
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a pause-got-focus handler through a new, separately advised helper.
        /// </summary>
        public override void add_PauseGotFocus(DmciEvents_PauseGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The handler is stored on the helper after its cookie.
                helper.m_PauseGotFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a pause-got-focus handler. Example: [PauseGotFocus P] with a remove of a
        /// different handler Q gives count 1, but P.Equals(Q) is false, so nothing is removed and
        /// the fields stay set.
        /// </summary>
        public override void remove_PauseGotFocus(DmciEvents_PauseGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_PauseGotFocusDelegate != null)) {
                        if (helper.m_PauseGotFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // Reaching here requires both a match and a list of length one at
                                // entry.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a play-lost-focus handler. The lock taken here is the instance itself, the same
        /// lock taken by every remove method.
        /// </summary>
        public override void add_PlayLostFocus(DmciEvents_PlayLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The play-lost-focus slot is the only one this adder sets.
                helper.m_PlayLostFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a play-lost-focus handler; the helper count shrinks by one only when a match is
        /// found.
        /// </summary>
        public override void remove_PlayLostFocus(DmciEvents_PlayLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_PlayLostFocusDelegate != null)) {
                        if (helper.m_PlayLostFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // The connection point reference is released once no helper needs
                                // it for Unadvise.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a play-got-focus handler. Subscribing again after all handlers were removed goes
        /// through InitDmciEvents once more.
        /// </summary>
        public override void add_PlayGotFocus(DmciEvents_PlayGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The handler is placed in the play-got-focus slot.
                helper.m_PlayGotFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a play-got-focus handler. The cast of each list entry to the helper type holds
        /// because only helpers are ever added to this list.
        /// </summary>
        public override void remove_PlayGotFocus(DmciEvents_PlayGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_PlayGotFocusDelegate != null)) {
                        if (helper.m_PlayGotFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            // The cookie here is the one Advise returned for this helper in
                            // add_PlayGotFocus.
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a next-lost-focus handler and records its registration in the shared list.
        /// </summary>
        public override void add_NextLostFocus(DmciEvents_NextLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only next-lost-focus handling is attached to this helper.
                helper.m_NextLostFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a next-lost-focus handler; a remove call for a handler that is not listed does
        /// nothing and does not throw.
        /// </summary>
        public override void remove_NextLostFocus(DmciEvents_NextLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_NextLostFocusDelegate != null)) {
                        if (helper.m_NextLostFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // Both fields return to null only when the list has become empty.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a next-got-focus handler. Each adder repeats the same sequence, so changes to
        /// subscription order or locking need to be made in all of them alike.
        /// </summary>
        public override void add_NextGotFocus(DmciEvents_NextGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // This slot ties the helper to the next-got-focus event.
                helper.m_NextGotFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a next-got-focus handler. The earliest equal delegate in the list is the one
        /// chosen.
        /// </summary>
        public override void remove_NextGotFocus(DmciEvents_NextGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_NextGotFocusDelegate != null)) {
                        if (helper.m_NextGotFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // Clearing happens inside the lock, so no add can observe a
                                // connection point that is being released.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a prev-lost-focus handler by advising a new helper and storing its cookie.
        /// </summary>
        public override void add_PrevLostFocus(DmciEvents_PrevLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The prev-lost-focus slot receives the handler.
                helper.m_PrevLostFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a prev-lost-focus handler. Helpers subscribed for other events stay listed and
        /// advised.
        /// </summary>
        public override void remove_PrevLostFocus(DmciEvents_PrevLostFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_PrevLostFocusDelegate != null)) {
                        if (helper.m_PrevLostFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // Only the removal of the sole remaining helper resets the object.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a prev-got-focus handler; its helper joins the end of the shared list.
        /// </summary>
        public override void add_PrevGotFocus(DmciEvents_PrevGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The handler is tied to the prev-got-focus event through this slot only.
                helper.m_PrevGotFocusDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a prev-got-focus handler. Example: the list is [PrevGotFocus A, PrevGotFocus A]
        /// and A is removed, so count is 2. Index 0 matches and is removed; index 1, now at 0,
        /// stays until a second call.
        /// </summary>
        public override void remove_PrevGotFocus(DmciEvents_PrevGotFocusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_PrevGotFocusDelegate != null)) {
                        if (helper.m_PrevGotFocusDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // The second call in that example would see count 1 and clear both
                                // fields.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an eject-click handler. The list and connection point are prepared by
        /// InitDmciEvents when needed.
        /// </summary>
        public override void add_EjectClick(DmciEvents_EjectClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only the eject-click slot holds this handler.
                helper.m_EjectClickDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes an eject-click handler and unadvises its registration.
        /// </summary>
        public override void remove_EjectClick(DmciEvents_EjectClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_EjectClickDelegate != null)) {
                        if (helper.m_EjectClickDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // After this branch, a later remove of any event finds a null list
                                // and returns without work.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a record-click handler. Separate helpers per subscription mean the source holds one
        /// sink per handler.
        /// </summary>
        public override void add_RecordClick(DmciEvents_RecordClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The record-click delegate is stored on the helper that was just advised.
                helper.m_RecordClickDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a record-click handler by the first equal delegate in the list.
        /// </summary>
        public override void remove_RecordClick(DmciEvents_RecordClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_RecordClickDelegate != null)) {
                        if (helper.m_RecordClickDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // The list reference is dropped here along with the connection
                                // point.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a stop-click handler under the instance lock.
        /// </summary>
        public override void add_StopClick(DmciEvents_StopClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // This helper carries only the stop-click handler.
                helper.m_StopClickDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a stop-click handler; at most one registration is ended per call.
        /// </summary>
        public override void remove_StopClick(DmciEvents_StopClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_StopClickDelegate != null)) {
                        if (helper.m_StopClickDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // A null connection point is the signal the adders use to rebuild
                                // it.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a step-click handler by advising a fresh helper and listing it.
        /// </summary>
        public override void add_StepClick(DmciEvents_StepClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The step-click slot is the only one filled here.
                helper.m_StepClickDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a step-click handler. The null test on the slot comes first, so helpers from
        /// other adders are never compared.
        /// </summary>
        public override void remove_StepClick(DmciEvents_StepClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_StepClickDelegate != null)) {
                        if (helper.m_StepClickDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // Emptying the list is the only case in which the connection point
                                // is released.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a pause-click handler with its own cookie.
        /// </summary>
        public override void add_PauseClick(DmciEvents_PauseClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // This helper is identified for removal by its pause-click delegate.
                helper.m_PauseClickDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a pause-click handler from the shared list and ends its registration.
        /// </summary>
        public override void remove_PauseClick(DmciEvents_PauseClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_PauseClickDelegate != null)) {
                        if (helper.m_PauseClickDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // Both fields become null together, just as InitDmciEvents sets
                                // them together.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a play-click handler and records it in the list only after Advise returns.
        /// </summary>
        public override void add_PlayClick(DmciEvents_PlayClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The play-click slot holds the handler.
                helper.m_PlayClickDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a play-click handler. Example: [PlayClick A, StopClick B, PlayClick C] with a
        /// remove of C gives count 3. Indices 0 and 1 fail, index 2 matches, and two helpers
        /// remain.
        /// </summary>
        public override void remove_PlayClick(DmciEvents_PlayClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_PlayClickDelegate != null)) {
                        if (helper.m_PlayClickDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // Not reached in that example, because count was 3.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a next-click handler; repeated adds of one handler give repeated registrations.
        /// </summary>
        public override void add_NextClick(DmciEvents_NextClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The next-click slot receives the handler.
                helper.m_NextClickDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a next-click handler, taking the earliest matching helper.
        /// </summary>
        public override void remove_NextClick(DmciEvents_NextClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_NextClickDelegate != null)) {
                        if (helper.m_NextClickDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // The fields are cleared only after a successful Unadvise of the
                                // sole helper.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a prev-click handler through a newly advised helper.
        /// </summary>
        public override void add_PrevClick(DmciEvents_PrevClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only the prev-click slot is set on this helper.
                helper.m_PrevClickDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a prev-click handler. With no subscriptions listed, the method exits without
        /// touching the connection point.
        /// </summary>
        public override void remove_PrevClick(DmciEvents_PrevClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_PrevClickDelegate != null)) {
                        if (helper.m_PrevClickDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // The next subscription after this reset performs a new lookup.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a back-click handler with the shared lazy setup and a per-handler cookie.
        /// </summary>
        public override void add_BackClick(DmciEvents_BackClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The back-click slot is filled with the handler.
                helper.m_BackClickDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a back-click handler and releases its registration on the connection point.
        /// </summary>
        public override void remove_BackClick(DmciEvents_BackClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_BackClickDelegate != null)) {
                        if (helper.m_BackClickDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // The list reference is cleared together with the connection
                                // point.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a done handler. Like every adder, it advises one new helper per call and lists it
        /// after Advise succeeds.
        /// </summary>
        public override void add_Done(DmciEvents_DoneEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_DmciEventsCP == null)) {
                    this.InitDmciEvents();
                }
                DmciEvents_SinkHelper helper = new DmciEvents_SinkHelper();
                int cookie = 0;
                m_DmciEventsCP.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The done slot is the one remove_Done compares.
                helper.m_DoneDelegate = handler;
                m_aDmciEventsHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes a done handler. Example: [Done D] alone gives count 1, a match at 0, then
        /// removal, Unadvise, and both fields set to null.
        /// </summary>
        public override void remove_Done(DmciEvents_DoneEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = (m_aDmciEventsHelpers == null) ? 0 : m_aDmciEventsHelpers.Count;
                int i;
                DmciEvents_SinkHelper helper;
                for (i = 0; (i < count); i = (i + 1)) {
                    helper = ((DmciEvents_SinkHelper)(m_aDmciEventsHelpers[i]));
                    if ((helper.m_DoneDelegate != null)) {
                        if (helper.m_DoneDelegate.Equals(handler)) {
                            m_aDmciEventsHelpers.RemoveAt(i);
                            m_DmciEventsCP.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                // The object is left with no connection point and no list until
                                // the next subscription.
                                m_DmciEventsCP = null;
                                m_aDmciEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Runs finalization now instead of waiting for the garbage collector, then tells the
        /// collector not to finalize this object again. Listed helpers are not unadvised by this
        /// method itself.
        /// </summary>
        public virtual void Dispose() {
            // Finalize is protected on Object, so it is found with the NonPublic and Instance
            // flags. MethodInfo.Invoke dispatches virtually, so an override in this object's
            // runtime type is what runs, and the null argument means no parameters are passed.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).Invoke(this, null);
            // Suppressing finalization afterward keeps the collector from running the finalizer a
            // second time when the object is collected.
            System.GC.SuppressFinalize(this);
        }
    }
}
