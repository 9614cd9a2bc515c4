/*
 * Connects the underlying COM object's outgoing event interface to .NET event accessors. Each add_
 * accessor finds the connection point on first use, then gives the handler its own sink helper: it
 * advises that helper and keeps the helper, with its cookie, in a shared list. Each remove_
 * accessor looks for the first helper whose delegate for that event equals the handler, drops it
 * from the list and unadvises its cookie. All accessors share the list and connection point under
 * a lock on the instance, and when the last helper goes both fields are reset to null so the next
 * add looks the connection point up again. Dispose runs finalization at once through reflection,
 * and two enums give fixed integer values for appearance and border style.
 */
namespace AMovie
{
    using System;
    using System.Runtime.InteropServices;
    
    [GuidAttribute("05589fa1-c356-11ce-bf01-00aa0055595a")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public partial class ActiveMovie : __ActiveMovie, DActiveMovieEvents2_Event
    {
        /// <summary>
        /// Holds one sink helper per subscription, across every event of this class, and each
        /// helper keeps its own cookie and one handler. The field is null until the first add and
        /// null again after the last remove, and the remove accessors test it to return early.
        /// </summary>
        private System.Collections.ArrayList m_aDActiveMovieEvents2Helpers;
        /// <summary>
        /// Set by InitDActiveMovieEvents2 and shared by every accessor. A null value means the
        /// connection point has not been looked up yet, which is how the add accessors decide
        /// whether to initialise.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_DActiveMovieEvents2CP;
        
        /// <summary>
        /// Finds the connection point for the event interface and starts an empty helper list. Only
        /// the add accessors call it, inside their lock and only when the connection point field is
        /// null, so it runs again after a full unsubscribe.
        /// </summary>
        private void InitDActiveMovieEvents2()
        {
            System.Runtime.InteropServices.UCOMIConnectionPoint connectionPoint = null;
            // The lookup below goes through this connection-point container view of the instance.
            System.Runtime.InteropServices.UCOMIConnectionPointContainer connectionPointContainer = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(this));
            // Sixteen bytes, the length the Guid(byte[]) constructor requires, identifying which
            // outgoing interface's connection point to request.
            System.Guid g = new System.Guid(new byte[] {
                    (byte)(83), 
                    (byte)(101), 
                    (byte)(205), 
                    (byte)(182), 
                    (byte)(203), 
                    (byte)(233), 
                    (byte)(208), 
                    (byte)(17), 
                    (byte)(130), 
                    (byte)(31), 
                    (byte)(0), 
                    (byte)(160), 
                    (byte)(201), 
                    (byte)(31), 
                    (byte)(156), 
                    (byte)(160)});
            // If this call throws, neither field below is assigned and the exception leaves the
            // calling add accessor before Advise, so no helper is created or listed.
            connectionPointContainer.FindConnectionPoint(ref g, out connectionPoint);
            // The connection point and the list are assigned together here and cleared together in
            // the remove accessors, so a null in either field marks the same state.
            this.m_DActiveMovieEvents2CP = connectionPoint;
            // The list is created fresh on each initialisation and does not carry over any earlier
            // helpers. By the time this runs again, the remove accessors have already emptied and
            // nulled the old list.
            this.m_aDActiveMovieEvents2Helpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Subscribes a handler by giving it a dedicated sink. The connection point is found on
        /// first use, then a new helper is advised, its cookie and delegate are stored, and it
        /// joins the shared list. Adding the same handler twice creates two helpers with two
        /// separate cookies, and each needs its own remove.
        /// </summary>
        public override void add_ScriptCommand(DActiveMovieEvents2_ScriptCommandEventHandler Event)
        {
            // Locking on the instance serialises every add and remove accessor of every event,
            // because they all read and replace the same two fields.
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                // This method assigns only the ScriptCommand delegate on the new helper.
                // remove_ScriptCommand recognises the helper by that field alone.
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                // Advise runs before the helper is stored. If it throws, the helper never reaches
                // the list, so the list holds only helpers that were actually advised.
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                // The cookie is the only handle Unadvise accepts later, so it is stored on the
                // helper it belongs to.
                h.m_dwCookie = cookie;
                h.m_ScriptCommandDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// Unsubscribes by scanning helpers in insertion order for the first one whose
        /// ScriptCommand delegate equals the handler, where delegate equality means the same target
        /// and method. Only one helper is removed per call. An unknown handler changes nothing, and
        /// so does a null one, because of the null test below.
        /// </summary>
        public override void remove_ScriptCommand(DActiveMovieEvents2_ScriptCommandEventHandler Event)
        {
            lock (this)
            {
                // A null list means no subscription exists for any event, either because none was
                // ever added or because the last one was removed, so there is nothing to unadvise.
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                // The count is read before any removal, so the test against 1 further down means
                // this helper was the only one left.
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    // The null test skips helpers that were created for other events, whose
                    // ScriptCommand field is never set by their add accessors. It also makes a
                    // null argument match nothing.
                    if (((helper.m_ScriptCommandDelegate != null) 
                                && helper.m_ScriptCommandDelegate.Equals(Event)))
                    {
                        // Removing by index inside the loop is workable only because the loop
                        // breaks straight afterwards, so the shifted indexes of later elements are
                        // never read.
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        // This uses the cookie from this helper's own Advise call, so only this
                        // sink is disconnected and the others stay advised.
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        // Example: adding Click and then Timer gives a count of 2. Removing Click
                        // reads 2 and keeps both fields. Removing Timer then reads 1 and clears
                        // them.
                        if ((helperCount == 1))
                        {
                            // With the connection point cleared, the next add calls
                            // InitDActiveMovieEvents2 again, which repeats the lookup and builds a
                            // new list.
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        // Stopping at the first match leaves any duplicate subscriptions of the
                        // same handler in place, one for each extra add.
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Follows the same steps as add_ScriptCommand, but stores the handler in the
        /// ReadyStateChange slot of its own helper.
        /// </summary>
        public override void add_ReadyStateChange(DActiveMovieEvents2_ReadyStateChangeEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                // Each event has its own delegate field on the helper, so one list can hold
                // subscriptions for many different events at once.
                h.m_ReadyStateChangeDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// Matches only on the ReadyStateChange field. A helper added for any other event has that
        /// field unset by its add accessor and is skipped.
        /// </summary>
        public override void remove_ReadyStateChange(DActiveMovieEvents2_ReadyStateChangeEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_ReadyStateChangeDelegate != null) 
                                && helper.m_ReadyStateChangeDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        // The last-helper test counts helpers for every event, not just this one.
                        // Removing the only ReadyStateChange handler keeps the connection point
                        // if, for example, a Click helper is still in the list.
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// As with the other add accessors, each handler for this event costs one Advise call and
        /// one list entry.
        /// </summary>
        public override void add_DisplayModeChange(DActiveMovieEvents2_DisplayModeChangeEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                h.m_DisplayModeChangeDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        public override void remove_DisplayModeChange(DActiveMovieEvents2_DisplayModeChangeEventHandler Event)
        {
            lock (this)
            {
                // Returning here covers a remove that happens before any add on this instance, or
                // after everything has been removed.
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_DisplayModeChangeDelegate != null) 
                                && helper.m_DisplayModeChangeDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Subscribing to Error goes through the same lazy initialisation, so it can be the first
        /// subscription that triggers the connection point lookup.
        /// </summary>
        public override void add_Error(DActiveMovieEvents2_ErrorEventHandler Event)
        {
            lock (this)
            {
                // The add accessors test the connection point, while the remove accessors test the
                // list. Because both are set and cleared together, either one works as the marker.
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                h.m_ErrorDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// Removes the first helper holding an equal Error delegate, unadvising it by its cookie.
        /// </summary>
        public override void remove_Error(DActiveMovieEvents2_ErrorEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_ErrorDelegate != null) 
                                && helper.m_ErrorDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        // Example: three helpers for Error, Click and Timer give a count of 3, so
                        // removing the Error one leaves both fields set and two helpers still
                        // advised.
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// One of the mouse event subscriptions; the handler is stored in the MouseUp slot of a
        /// newly advised helper.
        /// </summary>
        public override void add_MouseUp(DActiveMovieEvents2_MouseUpEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                h.m_MouseUpDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// Matches on MouseUp only, using delegate equality, so a different delegate instance
        /// wrapping the same method and target still matches.
        /// </summary>
        public override void remove_MouseUp(DActiveMovieEvents2_MouseUpEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_MouseUpDelegate != null) 
                                && helper.m_MouseUpDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Subscribing MouseMove costs one advised sink per handler, the same as every other event
        /// here.
        /// </summary>
        public override void add_MouseMove(DActiveMovieEvents2_MouseMoveEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                h.m_MouseMoveDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// Removes the first MouseMove helper whose delegate equals the argument. If there is no
        /// match, the loop runs to the end and the fields are left untouched.
        /// </summary>
        public override void remove_MouseMove(DActiveMovieEvents2_MouseMoveEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_MouseMoveDelegate != null) 
                                && helper.m_MouseMoveDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// The handler lands in the MouseDown slot of a new helper, which is advised before it is
        /// listed.
        /// </summary>
        public override void add_MouseDown(DActiveMovieEvents2_MouseDownEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                h.m_MouseDownDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// Only one helper is dropped per call, so a handler added for MouseDown twice must be
        /// removed twice.
        /// </summary>
        public override void remove_MouseDown(DActiveMovieEvents2_MouseDownEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_MouseDownDelegate != null) 
                                && helper.m_MouseDownDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// The KeyPress handler gets its own helper and cookie, independent of any helper for KeyUp
        /// or KeyDown.
        /// </summary>
        public override void add_KeyPress(DActiveMovieEvents2_KeyPressEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                h.m_KeyPressDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// Scans in list order, and the list holds helpers in the order they were added across all
        /// events.
        /// </summary>
        public override void remove_KeyPress(DActiveMovieEvents2_KeyPressEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_KeyPressDelegate != null) 
                                && helper.m_KeyPressDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// The KeyUp handler is stored on a fresh helper that joins the shared list after Advise
        /// succeeds.
        /// </summary>
        public override void add_KeyUp(DActiveMovieEvents2_KeyUpEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                h.m_KeyUpDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// Finds the helper by its KeyUp field and unadvises it. When that helper was the last of
        /// any kind, the connection point is released.
        /// </summary>
        public override void remove_KeyUp(DActiveMovieEvents2_KeyUpEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_KeyUpDelegate != null) 
                                && helper.m_KeyUpDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds a KeyDown subscription through the same lazy initialisation and Advise sequence.
        /// </summary>
        public override void add_KeyDown(DActiveMovieEvents2_KeyDownEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                h.m_KeyDownDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// The null test on the KeyDown field is what separates KeyDown helpers from all the others
        /// in the shared list.
        /// </summary>
        public override void remove_KeyDown(DActiveMovieEvents2_KeyDownEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_KeyDownDelegate != null) 
                                && helper.m_KeyDownDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Each DblClick handler becomes its own advised sink. Two DblClick handlers give two
        /// cookies and two list entries.
        /// </summary>
        public override void add_DblClick(DActiveMovieEvents2_DblClickEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                h.m_DblClickDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// Removes the first DblClick match. A second copy of the same handler stays subscribed
        /// until another remove call.
        /// </summary>
        public override void remove_DblClick(DActiveMovieEvents2_DblClickEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_DblClickDelegate != null) 
                                && helper.m_DblClickDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// The Click handler is kept in the Click slot, separate from the DblClick slot, so each
        /// event is matched independently.
        /// </summary>
        public override void add_Click(DActiveMovieEvents2_ClickEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                h.m_ClickDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// Example: add Click once and remove it. The count is read as 1, the helper is unadvised,
        /// and both fields become null, so a later add starts over with a new lookup.
        /// </summary>
        public override void remove_Click(DActiveMovieEvents2_ClickEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_ClickDelegate != null) 
                                && helper.m_ClickDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Stores the OpenComplete handler on a new advised helper in the shared list.
        /// </summary>
        public override void add_OpenComplete(DActiveMovieEvents2_OpenCompleteEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                h.m_OpenCompleteDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// A remove with a handler that was never added for OpenComplete goes through the loop
        /// without changing any state.
        /// </summary>
        public override void remove_OpenComplete(DActiveMovieEvents2_OpenCompleteEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_OpenCompleteDelegate != null) 
                                && helper.m_OpenCompleteDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Subscribes to Timer with one helper and one cookie per handler.
        /// </summary>
        public override void add_Timer(DActiveMovieEvents2_TimerEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                h.m_TimerDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// Matches only on the Timer field, so Timer helpers are never confused with helpers for
        /// other events that are in the same list.
        /// </summary>
        public override void remove_Timer(DActiveMovieEvents2_TimerEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_TimerDelegate != null) 
                                && helper.m_TimerDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds a PositionChange subscription under the shared lock, running initialisation first
        /// if no connection point is held.
        /// </summary>
        public override void add_PositionChange(DActiveMovieEvents2_PositionChangeEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                h.m_PositionChangeDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// Unadvises the first helper with an equal PositionChange delegate. A count of 1 before
        /// removal clears both shared fields.
        /// </summary>
        public override void remove_PositionChange(DActiveMovieEvents2_PositionChangeEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_PositionChangeDelegate != null) 
                                && helper.m_PositionChangeDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// The StateChange handler gets its own advised helper, stored alongside the helpers for
        /// every other event.
        /// </summary>
        public override void add_StateChange(DActiveMovieEvents2_StateChangeEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_DActiveMovieEvents2CP == null))
                {
                    this.InitDActiveMovieEvents2();
                }
                DActiveMovieEvents2_SinkHelper h = new DActiveMovieEvents2_SinkHelper();
                int cookie = 0;
                this.m_DActiveMovieEvents2CP.Advise(h, out cookie);
                h.m_dwCookie = cookie;
                h.m_StateChangeDelegate = Event;
                this.m_aDActiveMovieEvents2Helpers.Add(h);
            }
        }
        
        /// <summary>
        /// Removes one StateChange subscription. If it was the last helper of any event, the next
        /// add repeats the connection point lookup.
        /// </summary>
        public override void remove_StateChange(DActiveMovieEvents2_StateChangeEventHandler Event)
        {
            lock (this)
            {
                if ((this.m_aDActiveMovieEvents2Helpers == null)) return;
                int helperCount = this.m_aDActiveMovieEvents2Helpers.Count;
                for (int i = 0; (i < helperCount); i = (i + 1))
                {
                    DActiveMovieEvents2_SinkHelper helper = ((DActiveMovieEvents2_SinkHelper)(this.m_aDActiveMovieEvents2Helpers[i]));
                    if (((helper.m_StateChangeDelegate != null) 
                                && helper.m_StateChangeDelegate.Equals(Event)))
                    {
                        this.m_aDActiveMovieEvents2Helpers.RemoveAt(i);
                        this.m_DActiveMovieEvents2CP.Unadvise(helper.m_dwCookie);
                        if ((helperCount == 1))
                        {
                            this.m_DActiveMovieEvents2CP = null;
                            this.m_aDActiveMovieEvents2Helpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Runs finalization on demand: it looks up Object.Finalize by reflection and invokes it on
        /// this instance. Because invoking a virtual method through reflection dispatches to the
        /// most derived override, any Finalize override on this object's type is what runs.
        /// </summary>
        public virtual void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).Invoke(this, null);
            // Having already finalized, this stops the garbage collector from running the
            // finalizer a second time when the object is collected.
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// Two values with explicit integers, 0 and 1. Because the numbers are fixed, reordering the
    /// members would not change the stored values.
    /// </summary>
    public enum AppearanceConstants
    {
        
        amvFlat = 0,
        
        amv3D = 1,
    }
    
    /// <summary>
    /// amvNone is 0, the default for any enum, so an uninitialised field of this type reads as
    /// amvNone.
    /// </summary>
    public enum BorderStyleConstants
    {
        
        amvNone = 0,
        
        amvFixedSingle = 1,
    }
}
