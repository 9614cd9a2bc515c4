/*
 * Wraps a COM media player object so .NET code can subscribe to its 22 outgoing events with
 * ordinary C# += and -= syntax. Each add accessor makes one _MediaPlayerEvents_SinkHelper holding
 * a single delegate and advises it on one connection point. That connection point is looked up
 * lazily through the object's connection-point container the first time any handler is added. The
 * sink and its cookie go into a list that all events share. Each remove accessor unadvises the
 * first sink whose delegate for that event equals the handler. Every accessor locks on the
 * instance, because the list and connection point are shared across all events.
 */
namespace MediaPlayer {
    
    
    /// <summary>
    /// GuidAttribute gives this class its COM class identifier, and ClassInterfaceType.None on the
    /// next line stops interop from generating a class interface, so COM sees the type only through
    /// the interfaces in its base list.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("22D6F312-B0F6-11D0-94AB-0080C74C7E95")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class MediaPlayer : __MediaPlayer, _MediaPlayerEvents_Event {
        
        /// <summary>
        /// Sinks currently advised, in the order their handlers were added, one per successful add.
        /// It is null before the first add and again after the last remaining sink is removed,
        /// always together with the connection point field.
        /// </summary>
        private System.Collections.ArrayList m_a_MediaPlayerEventsHelpers;
        
        /// <summary>
        /// Connection point that sinks are advised on; null means it has not been looked up yet.
        /// Every add accessor tests exactly this field to decide whether Init_MediaPlayerEvents
        /// must run before Advise.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m__MediaPlayerEventsCP;
        
        /// <summary>
        /// Looks up the events connection point and starts an empty sink list. It is called only
        /// from add accessors, inside lock(this), when the connection point is null; replacing the
        /// list cannot drop live sinks because the shown code only ever nulls the connection point
        /// together with the list.
        /// </summary>
        private void Init_MediaPlayerEvents() {
            System.Runtime.InteropServices.UCOMIConnectionPoint tmpCP = null;
            // Casting a COM-backed object to UCOMIConnectionPointContainer makes interop ask the
            // underlying object for that interface; if the object does not expose it, the cast
            // throws InvalidCastException and no field changes.
            System.Runtime.InteropServices.UCOMIConnectionPointContainer tmpContainer = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(this));
            // Interface ID of the outgoing events interface, written as its 16 raw bytes in the
            // order the System.Guid byte-array constructor expects; FindConnectionPoint uses it to
            // pick which connection point to return.
            System.Guid tmpIID = new System.Guid(new byte[] {
                        64, 
                        76, 
                        58, 
                        45, 
                        17, 
                        231, 
                        208, 
                        17, 
                        148, 
                        171, 
                        0, 
                        128, 
                        199, 
                        76, 
                        126, 
                        149});
            // If this call throws, neither field below is assigned, so the connection point stays
            // null and the next add tries the lookup again from scratch.
            tmpContainer.FindConnectionPoint(ref tmpIID, out tmpCP);
            this.m__MediaPlayerEventsCP = tmpCP;
            // A fresh, empty list; assigned after the connection point so both fields become
            // non-null together before any Advise runs.
            this.m_a_MediaPlayerEventsHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// ReadyStateChange subscription. Like every event in this class it registers one COM sink
        /// per added handler rather than combining handlers into one multicast delegate, so each
        /// handler owns its own cookie.
        /// </summary>
        public virtual new event _MediaPlayerEvents_ReadyStateChangeEventHandler ReadyStateChange {
            add {
                // The lock serializes this accessor with every other add and remove on the
                // instance, since all 22 events share the same list and connection point.
                lock(this) {
                    // Lazy setup: the first add on any event, or the first add after the last sink
                    // was removed, looks up the connection point and creates the list.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // A new sink per handler; adding the same handler twice creates two sinks with
                    // two cookies, and each later remove drops only one of them.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Advise registers the sink with the COM object and returns the cookie needed
                    // to undo it. It runs before the sink is listed, so if it throws, the list is
                    // unchanged.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    // The cookie is kept on the sink itself because remove finds the sink by
                    // delegate, then needs this cookie for Unadvise.
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the ReadyStateChange field is assigned on this sink; remove for this
                    // event compares just this field.
                    tmpSink.m_ReadyStateChangeDelegate = value;
                    // Listing the sink last means the list only ever holds sinks that Advise
                    // accepted.
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Snapshot of the count before anything is removed; a null list, meaning no
                    // handlers were ever added or all were removed, gives 0 so the loop does not
                    // run and the call is a no-op.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    // Linear scan from index 0, so the earliest-added matching sink is the one
                    // removed.
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Delegate Equals compares target and method, so a newly created delegate
                        // for the same method on the same object matches the one that was added.
                        // Sinks made by other events have this field unassigned by their add and
                        // are skipped.
                        if (((tmpSink.m_ReadyStateChangeDelegate != null) 
                                    && tmpSink.m_ReadyStateChangeDelegate.Equals(value))) {
                            // RemoveAt shifts later items down, which is harmless because the loop
                            // breaks right after.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            // Unadvise uses the cookie from Advise so the COM object stops calling
                            // this sink.
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // tmpCount is the count before removal, so this tests whether other
                            // sinks remained. Example: sinks for Click at 0 and KeyUp at 1;
                            // removing KeyUp gives tmpCount 2, removes index 1 and breaks with the
                            // connection point kept.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // This sink was the only one (tmpCount 1), so both fields return
                                // to null together, and the next add on any event runs
                                // Init_MediaPlayerEvents again.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// DisplayModeChange subscription, using the same shared sink list and connection point as
        /// every other event here.
        /// </summary>
        public virtual new event _MediaPlayerEvents_DisplayModeChangeEventHandler DisplayModeChange {
            add {
                lock(this) {
                    // Null connection point means no sink is currently advised, so setup must
                    // happen before Advise below can be called.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // One sink per handler, carrying only the DisplayModeChange delegate.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Advise before listing: a failure leaves no half-registered entry in the
                    // list.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Assigned after Advise returns, so the delegate is set only once the sink is
                    // registered.
                    tmpSink.m_DisplayModeChangeDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // A null list gives a count of 0, so removing a handler that was never added
                    // does nothing and throws nothing.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Only m_DisplayModeChangeDelegate is compared; a sink created by another
                        // event never matches here.
                        if (((tmpSink.m_DisplayModeChangeDelegate != null) 
                                    && tmpSink.m_DisplayModeChangeDelegate.Equals(value))) {
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            // The cookie stored at add time identifies exactly this registration
                            // to the COM object.
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // With other sinks still listed, the connection point and list stay in
                            // place for them.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Last sink gone: clearing both fields makes the next add look up
                                // the connection point again.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// PositionChange subscription; handlers are connected one COM sink each, in the order
        /// added.
        /// </summary>
        public virtual new event _MediaPlayerEvents_PositionChangeEventHandler PositionChange {
            add {
                lock(this) {
                    // Any event's first add pays for the connection point lookup; later adds on
                    // any event reuse it.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // A separate sink even if the same handler is already attached to another
                    // event.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // The returned cookie is unique per advise, so duplicate handlers still get
                    // distinct cookies.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the PositionChange field is assigned on this sink.
                    tmpSink.m_PositionChangeDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Count taken once; the loop exits via break on the first match, so it never
                    // reads past the shrunken list.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Both the null check and Equals are on the PositionChange field alone.
                        if (((tmpSink.m_PositionChangeDelegate != null) 
                                    && tmpSink.m_PositionChangeDelegate.Equals(value))) {
                            // Removing from the list before Unadvise means a throwing Unadvise
                            // still leaves the sink out of the list.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // tmpCount is the pre-removal count: 2 or more means other sinks
                            // remain and keep the connection point alive.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // With tmpCount 1 the list is now empty, so it and the connection
                                // point are dropped together.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Disconnect subscription, wired the same way as every other event here.
        /// </summary>
        public virtual new event _MediaPlayerEvents_DisconnectEventHandler Disconnect {
            add {
                lock(this) {
                    // Connection point and list are null together, so checking the connection
                    // point alone is enough to know setup is needed.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // New sink for this one handler; the list grows by one entry per successful
                    // add.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // If Advise throws, the sink was never listed and the lock is released by the
                    // lock statement.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only m_DisconnectDelegate is assigned on this sink.
                    tmpSink.m_DisconnectDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // The lock covers the whole scan and removal, so no concurrent add can change
                    // the list mid-loop.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // A handler added twice is stored in two sinks; this test matches the
                        // lower-index one first.
                        if (((tmpSink.m_DisconnectDelegate != null) 
                                    && tmpSink.m_DisconnectDelegate.Equals(value))) {
                            // Index-based removal of the matched sink only; other sinks with equal
                            // delegates stay advised.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Other sinks remain, so nothing else changes.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Only sink removed; both shared fields reset so a later add
                                // starts over.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// NewStream subscription, one COM sink per handler added.
        /// </summary>
        public virtual new event _MediaPlayerEvents_NewStreamEventHandler NewStream {
            add {
                lock(this) {
                    // First add after construction, or after the last removal, triggers the
                    // connection point lookup.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // Sink owned by this handler alone; its cookie and delegate are set below.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Advise may throw; nothing is listed in that case.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the NewStream field is set here, which is what remove for this event
                    // looks at.
                    tmpSink.m_NewStreamDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Removing when no handler is attached is a harmless no-op because the count
                    // falls to 0.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Equal delegates match even if they are distinct instances.
                        if (((tmpSink.m_NewStreamDelegate != null) 
                                    && tmpSink.m_NewStreamDelegate.Equals(value))) {
                            // The sink leaves the list before the COM registration is undone.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Pre-removal count above 1 means the list still holds sinks for this
                            // or other events.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Example: a lone NewStream handler gives tmpCount 1, so after
                                // removal both fields go back to null.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Warning subscription, sharing the list and connection point with all other events.
        /// </summary>
        public virtual new event _MediaPlayerEvents_WarningEventHandler Warning {
            add {
                lock(this) {
                    // Lazy lookup guarded by the lock, so two threads adding at once cannot both
                    // run setup.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // One sink per handler; duplicates are not merged.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Cookie from this call is the only handle remove uses to unadvise this sink.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the Warning delegate is stored on this sink.
                    tmpSink.m_WarningDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Count snapshot; null list means nothing to remove.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Matches only on m_WarningDelegate, skipping sinks made for other events.
                        if (((tmpSink.m_WarningDelegate != null) 
                                    && tmpSink.m_WarningDelegate.Equals(value))) {
                            // Exactly one sink is removed per call, even if several hold an equal
                            // delegate.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Other sinks remain attached, so the shared state is kept.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Last sink: reset both fields so the next add re-runs setup.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// MarkerHit subscription; each handler gets its own advised sink and cookie.
        /// </summary>
        public virtual new event _MediaPlayerEvents_MarkerHitEventHandler MarkerHit {
            add {
                lock(this) {
                    // Connection point found on first use rather than in the constructor.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // Fresh sink; its delegate field for this event is assigned after Advise.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Registration happens first so a failed Advise leaves the list untouched.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the MarkerHit field is set.
                    tmpSink.m_MarkerHitDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Null list yields 0 and skips the loop.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Compares only this event's field using delegate equality.
                        if (((tmpSink.m_MarkerHitDelegate != null) 
                                    && tmpSink.m_MarkerHitDelegate.Equals(value))) {
                            // Removed at its found index; the loop breaks immediately afterward.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // tmpCount counted the removed sink too, so 2 or more means at least
                            // one remains.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // No sinks remain, so both fields return to their constructor
                                // state.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Error subscription, following the same add and remove scheme as the other events.
        /// </summary>
        public virtual new event _MediaPlayerEvents_ErrorEventHandler Error {
            add {
                lock(this) {
                    // Setup only when no connection point is held.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // New sink per handler added.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // The cookie identifies this registration for Unadvise later.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the Error field is set on this sink.
                    tmpSink.m_ErrorDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Pre-removal count, used both as loop bound and for the last-sink test.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // First sink in add order whose Error delegate equals the handler is the
                        // one removed.
                        if (((tmpSink.m_ErrorDelegate != null) 
                                    && tmpSink.m_ErrorDelegate.Equals(value))) {
                            // List entry removed before unadvising.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Other sinks keep the connection point in use.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Removing the only sink clears both shared fields.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Buffering subscription, one COM sink per handler.
        /// </summary>
        public virtual new event _MediaPlayerEvents_BufferingEventHandler Buffering {
            add {
                lock(this) {
                    // The lookup runs at most once while any sink is attached.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // Sink dedicated to this Buffering handler.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Advise first; only a successfully advised sink is listed.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only m_BufferingDelegate is assigned.
                    tmpSink.m_BufferingDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // A null list gives a zero count and an immediate return.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Equality check limited to the Buffering field.
                        if (((tmpSink.m_BufferingDelegate != null) 
                                    && tmpSink.m_BufferingDelegate.Equals(value))) {
                            // One match removed, then the loop ends.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Remaining sinks mean shared state is kept.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Last sink removed: fields reset for a fresh lookup on next add.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// ScriptCommand subscription using the shared sink list.
        /// </summary>
        public virtual new event _MediaPlayerEvents_ScriptCommandEventHandler ScriptCommand {
            add {
                lock(this) {
                    // Connection point looked up on demand under the lock.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // One sink per added handler.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Cookie returned here is stored on the sink for later Unadvise.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the ScriptCommand field is assigned.
                    tmpSink.m_ScriptCommandDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Count taken before any removal.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Matches on m_ScriptCommandDelegate only.
                        if (((tmpSink.m_ScriptCommandDelegate != null) 
                                    && tmpSink.m_ScriptCommandDelegate.Equals(value))) {
                            // Removes the earliest matching sink.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // A pre-removal count above 1 keeps the connection point.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // The only sink is gone, so both fields return to null.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// PlayStateChange subscription, one advised sink per handler.
        /// </summary>
        public virtual new event _MediaPlayerEvents_PlayStateChangeEventHandler PlayStateChange {
            add {
                lock(this) {
                    // Setup is shared by all events, so a prior add on any event skips it here.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // Separate sink even for a handler already added elsewhere.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Advise failure leaves the list as it was.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the PlayStateChange delegate is set.
                    tmpSink.m_PlayStateChangeDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Zero count when the list is null.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Checks only this event's delegate field.
                        if (((tmpSink.m_PlayStateChangeDelegate != null) 
                                    && tmpSink.m_PlayStateChangeDelegate.Equals(value))) {
                            // Index removal, followed at once by break.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Other sinks still need the connection point.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // With tmpCount 1, both fields are cleared.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// OpenStateChange subscription.
        /// </summary>
        public virtual new event _MediaPlayerEvents_OpenStateChangeEventHandler OpenStateChange {
            add {
                lock(this) {
                    // Lazy lookup when no connection point is held.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // New sink for this handler.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // The cookie from Advise is the key Unadvise needs.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the OpenStateChange field is assigned.
                    tmpSink.m_OpenStateChangeDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Snapshot count; null list gives 0.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Delegate equality on this event's field only.
                        if (((tmpSink.m_OpenStateChangeDelegate != null) 
                                    && tmpSink.m_OpenStateChangeDelegate.Equals(value))) {
                            // Exactly one sink removed per call.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Remaining sinks keep the shared fields alive.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Last sink removed; reset both fields.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// DblClick subscription.
        /// </summary>
        public virtual new event _MediaPlayerEvents_DblClickEventHandler DblClick {
            add {
                lock(this) {
                    // Connection point set up on first need.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // One sink per handler.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Advise before listing, so failures leave no list entry.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the DblClick field is set.
                    tmpSink.m_DblClickDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Null list means no sinks and no work.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Matches m_DblClickDelegate only.
                        if (((tmpSink.m_DblClickDelegate != null) 
                                    && tmpSink.m_DblClickDelegate.Equals(value))) {
                            // Earliest matching sink removed.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Other sinks remain attached.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Only sink gone; both fields reset.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Click subscription.
        /// </summary>
        public virtual new event _MediaPlayerEvents_ClickEventHandler Click {
            add {
                lock(this) {
                    // Lookup runs only when no connection point is held.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // Fresh sink for this handler.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Cookie kept for Unadvise.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the Click field is set.
                    tmpSink.m_ClickDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Count before removal.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Compares this event's field only.
                        if (((tmpSink.m_ClickDelegate != null) 
                                    && tmpSink.m_ClickDelegate.Equals(value))) {
                            // One sink removed, then break.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Others still attached.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Last sink: clear both fields.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// MouseUp subscription.
        /// </summary>
        public virtual new event _MediaPlayerEvents_MouseUpEventHandler MouseUp {
            add {
                lock(this) {
                    // Lazy setup under the lock.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // One sink per handler.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Advise failure lists nothing.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the MouseUp field is set.
                    tmpSink.m_MouseUpDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Zero when the list is null.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Matches m_MouseUpDelegate only.
                        if (((tmpSink.m_MouseUpDelegate != null) 
                                    && tmpSink.m_MouseUpDelegate.Equals(value))) {
                            // Removes the first match.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Pre-removal count above 1 keeps state.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Reset when the only sink is removed.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// MouseDown subscription.
        /// </summary>
        public virtual new event _MediaPlayerEvents_MouseDownEventHandler MouseDown {
            add {
                lock(this) {
                    // Setup on first need.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // New sink per handler.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Cookie stored for Unadvise.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the MouseDown field is set.
                    tmpSink.m_MouseDownDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Snapshot count.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // This event's field only.
                        if (((tmpSink.m_MouseDownDelegate != null) 
                                    && tmpSink.m_MouseDownDelegate.Equals(value))) {
                            // First match removed.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Others remain.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Last sink: both fields null.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// MouseMove subscription.
        /// </summary>
        public virtual new event _MediaPlayerEvents_MouseMoveEventHandler MouseMove {
            add {
                lock(this) {
                    // Lookup if no connection point.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // One sink per handler.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Advise before listing.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the MouseMove field is set.
                    tmpSink.m_MouseMoveDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Null list gives 0.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Matches m_MouseMoveDelegate only.
                        if (((tmpSink.m_MouseMoveDelegate != null) 
                                    && tmpSink.m_MouseMoveDelegate.Equals(value))) {
                            // One sink removed.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Other sinks kept.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Reset after the last sink.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// KeyPress subscription.
        /// </summary>
        public virtual new event _MediaPlayerEvents_KeyPressEventHandler KeyPress {
            add {
                lock(this) {
                    // Lazy setup.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // Fresh sink.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Cookie for later Unadvise.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the KeyPress field is set.
                    tmpSink.m_KeyPressDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Count before removal.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // This event's field only.
                        if (((tmpSink.m_KeyPressDelegate != null) 
                                    && tmpSink.m_KeyPressDelegate.Equals(value))) {
                            // Earliest match removed.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Others remain.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Clear both when none remain.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// KeyUp subscription.
        /// </summary>
        public virtual new event _MediaPlayerEvents_KeyUpEventHandler KeyUp {
            add {
                lock(this) {
                    // Setup on demand.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // One sink per handler.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Advise first.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the KeyUp field is set.
                    tmpSink.m_KeyUpDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Zero for a null list.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Matches m_KeyUpDelegate only.
                        if (((tmpSink.m_KeyUpDelegate != null) 
                                    && tmpSink.m_KeyUpDelegate.Equals(value))) {
                            // First match removed.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Other sinks keep state.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Last sink: reset.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// KeyDown subscription.
        /// </summary>
        public virtual new event _MediaPlayerEvents_KeyDownEventHandler KeyDown {
            add {
                lock(this) {
                    // Lazy lookup.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // New sink.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Cookie stored.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the KeyDown field is set.
                    tmpSink.m_KeyDownDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Snapshot count.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // This event's field only.
                        if (((tmpSink.m_KeyDownDelegate != null) 
                                    && tmpSink.m_KeyDownDelegate.Equals(value))) {
                            // One sink removed.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Others remain.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Reset both fields.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// EndOfStream subscription.
        /// </summary>
        public virtual new event _MediaPlayerEvents_EndOfStreamEventHandler EndOfStream {
            add {
                lock(this) {
                    // Setup if needed.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // One sink per handler.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Advise before listing.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the EndOfStream field is set.
                    tmpSink.m_EndOfStreamDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Null list gives 0.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Matches m_EndOfStreamDelegate only.
                        if (((tmpSink.m_EndOfStreamDelegate != null) 
                                    && tmpSink.m_EndOfStreamDelegate.Equals(value))) {
                            // First match removed.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Others kept.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Last sink: clear both.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// DVDNotify subscription, the last of the 22 events wired through the shared list.
        /// </summary>
        public virtual new event _MediaPlayerEvents_DVDNotifyEventHandler DVDNotify {
            add {
                lock(this) {
                    // Lookup on first need.
                    if ((this.m__MediaPlayerEventsCP == null)) {
                        this.Init_MediaPlayerEvents();
                    }
                    // Fresh sink per handler.
                    _MediaPlayerEvents_SinkHelper tmpSink = new _MediaPlayerEvents_SinkHelper();
                    System.Int32 tmpCookie;
                    // Cookie kept for Unadvise.
                    this.m__MediaPlayerEventsCP.Advise(tmpSink, out tmpCookie);
                    tmpSink.m_dwCookie = tmpCookie;
                    // Only the DVDNotify field is set.
                    tmpSink.m_DVDNotifyDelegate = value;
                    this.m_a_MediaPlayerEventsHelpers.Add(tmpSink);
                }
            }
            remove {
                lock(this) {
                    // Count snapshot; null list skips the loop.
                    System.Int32 tmpCount = ((this.m_a_MediaPlayerEventsHelpers == null) ? 0 : this.m_a_MediaPlayerEventsHelpers.Count);
                    for (System.Int32 tmpIndex = 0; (tmpIndex < tmpCount); tmpIndex = (tmpIndex + 1)) {
                        _MediaPlayerEvents_SinkHelper tmpSink = ((_MediaPlayerEvents_SinkHelper)(this.m_a_MediaPlayerEventsHelpers[tmpIndex]));
                        // Compares m_DVDNotifyDelegate only.
                        if (((tmpSink.m_DVDNotifyDelegate != null) 
                                    && tmpSink.m_DVDNotifyDelegate.Equals(value))) {
                            // Earliest matching sink removed.
                            this.m_a_MediaPlayerEventsHelpers.RemoveAt(tmpIndex);
                            this.m__MediaPlayerEventsCP.Unadvise(tmpSink.m_dwCookie);
                            // Other sinks keep the connection point.
                            if ((tmpCount > 1)) {
                                break;
                            }
                            else {
                                // Only sink gone: both fields null again.
                                this.m__MediaPlayerEventsCP = null;
                                this.m_a_MediaPlayerEventsHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Starts with both fields null, which every add accessor reads as "look up the connection
        /// point first".
        /// </summary>
        public MediaPlayer() {
            this.m_a_MediaPlayerEventsHelpers = null;
            this.m__MediaPlayerEventsCP = null;
        }
        
        /// <summary>
        /// Only suppresses finalization. It neither unadvises listed sinks nor clears the fields,
        /// so handlers stay connected until removed through the event accessors.
        /// </summary>
        public virtual void Dispose() {
            System.GC.SuppressFinalize(this);
        }
    }
}
