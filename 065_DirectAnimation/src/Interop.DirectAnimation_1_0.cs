/*
 * Connects a viewer control's COM connection-point events to .NET delegates, and declares a
 * COM-imported array class whose members are all external calls. For each event, the add_ accessor
 * looks up one connection point the first time it is needed and shares it across all event types.
 * It then creates a sink helper holding just the delegate passed in, registers that helper with
 * Advise, and stores it with the returned cookie in a list. The matching remove_ accessor finds
 * the first helper holding an equal delegate, removes it from the list and calls Unadvise with its
 * cookie. If that was the only helper, it also clears the connection point and the list, so the
 * next add starts over. Every accessor locks on the instance itself, so lookup, registration and
 * list changes from these accessors never interleave.
 */
namespace DirectAnimation {
    
    
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.GuidAttribute("69AD90EF-1C20-11D1-8801-00C04FC29D46")]
    public partial class DAViewerControlWindowed : __DAViewerControlWindowed, _IDAViewerControlEvents_Event 
    {
        /// <summary>
        /// Holds one sink helper per successful add, across all event types together; each helper
        /// carries the delegate for the event it was added for plus its Advise cookie. The field is
        /// null before the first add and again after the last helper is removed, and the remove_
        /// accessors read null as zero entries.
        /// </summary>
        private System.Collections.ArrayList m_a_IDAViewerControlEventsHelpers;
        /// <summary>
        /// The single connection point shared by every event type. Null means it has not been
        /// looked up yet, or the last helper was removed; each add_ accessor tests exactly this
        /// field to decide whether to call Init_IDAViewerControlEvents.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m__IDAViewerControlEventsCP;
        
        /// <summary>
        /// Looks up the connection point through this object's connection-point container and
        /// starts a new, empty helper list. It is called only from the add_ accessors, while they
        /// hold the lock on this and only when the connection point is null. Replacing the list
        /// unconditionally keeps the two fields in step, because remove_ clears both together.
        /// </summary>
        private void Init_IDAViewerControlEvents()
        {
            System.Runtime.InteropServices.UCOMIConnectionPoint cp;
            System.Runtime.InteropServices.UCOMIConnectionPointContainer cpc;
            // The cast asks this object for its container interface; if the object does not supply
            // it, the cast throws InvalidCastException and the calling add_ fails before any field
            // has changed.
            cpc = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(this));
            // Identifier of the event interface to look up, built from its 16 raw bytes;
            // FindConnectionPoint matches on the whole value, so every byte must stay exactly as
            // listed.
            System.Guid tmp_guid = new System.Guid(new byte[] {
                        116,
                        242,
                        132,
                        53,
                        234,
                        97,
                        210,
                        17,
                        139,
                        217,
                        0,
                        192,
                        79,
                        194,
                        245,
                        29});
            // The identifier goes by ref because the interop signature declares it that way. A
            // failing result from the container surfaces as an exception, and the connection point
            // field stays null, so the next add_ simply tries the lookup again.
            cpc.FindConnectionPoint(ref tmp_guid, out cp);
            // Stored only once the lookup has returned, so a failed lookup leaves both fields as
            // they were.
            m__IDAViewerControlEventsCP = cp;
            // A fresh list is created each time the point is looked up, so helpers from an earlier
            // subscribe and unsubscribe cycle never carry over.
            m_a_IDAViewerControlEventsHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Subscribes one Resume handler by giving it its own sink helper and its own Advise
        /// registration. Adding the same delegate twice creates two helpers with two cookies, and
        /// it then takes two remove_Resume calls to undo both.
        /// </summary>
        public override void add_Resume(_IDAViewerControlEvents_ResumeEventHandler _IDAViewerControlEvents_Resume)
        {
            unchecked {
                // The lock on the instance is shared by every add_ and remove_ accessor, so the
                // null test and the Init call cannot race a concurrent remove_ that is clearing
                // the same field.
                System.Threading.Monitor.Enter(this);
                try {
                    // Lazy lookup: only the first add after construction, or after the last
                    // remove, reaches Init_IDAViewerControlEvents.
                    if ((m__IDAViewerControlEventsCP == null)) {
                        Init_IDAViewerControlEvents();
                    }
                    _IDAViewerControlEvents_SinkHelper helper;
                    helper = new _IDAViewerControlEvents_SinkHelper();
                    int tmp_dwCookie;
                    // Advise hands the helper to the COM source and returns the cookie for this
                    // registration. If Advise throws, the helper is never added to the list, so
                    // remove_Resume will never see it.
                    m__IDAViewerControlEventsCP.Advise(helper, out tmp_dwCookie);
                    // The cookie is kept on the helper because Unadvise needs this exact value to
                    // end this one registration and no other.
                    helper.m_dwCookie = tmp_dwCookie;
                    // This accessor fills only the Resume slot of the helper; the remove_
                    // accessors rely on that by checking their own slot for null before comparing.
                    helper.m_ResumeDelegate = _IDAViewerControlEvents_Resume;
                    // Added only after Advise has returned, so every entry in the list holds a
                    // cookie from a completed registration.
                    this.m_a_IDAViewerControlEventsHelpers.Add(helper);
                }
                finally {
                    // Runs even when Init or Advise throws, so a failed subscription never leaves
                    // the instance locked.
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Ends the first registration whose Resume delegate equals the argument. An argument that
        /// matches nothing, or a call before any add, changes nothing.
        /// </summary>
        public override void remove_Resume(_IDAViewerControlEvents_ResumeEventHandler _IDAViewerControlEvents_Resume)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    int len;
                    // The count is read once. A null list, whether before the first add or after
                    // the last remove, gives 0 and the loop is skipped.
                    len = (this.m_a_IDAViewerControlEventsHelpers == null) ? 0 : this.m_a_IDAViewerControlEventsHelpers.Count;
                    for (int i = 0; (i < len); i = (i + 1)) {
                        _IDAViewerControlEvents_SinkHelper helper;
                        helper = ((_IDAViewerControlEvents_SinkHelper)(this.m_a_IDAViewerControlEventsHelpers[i]));
                        // Delegate.Equals compares targets and methods, so a new delegate created
                        // from the same method and target as an earlier one matches it. Example:
                        // adding new Handler(obj.OnResume) and later removing another new
                        // Handler(obj.OnResume) removes the first one.
                        if (((helper.m_ResumeDelegate != null) 
                                    && helper.m_ResumeDelegate.Equals(_IDAViewerControlEvents_Resume))) {
                            // The helper is taken out of the list and its cookie is then passed to
                            // Unadvise; registrations held by the other helpers are left
                            // untouched.
                            this.m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                            m__IDAViewerControlEventsCP.Unadvise(helper.m_dwCookie);
                            // len is the count from before RemoveAt, so len > 1 means other
                            // helpers of any event type remain and the shared point must stay.
                            // Example: with a Resume helper and a Click helper, len is 2 and the
                            // method stops here; with only the Resume helper, len is 1 and both
                            // fields are cleared.
                            if ((len > 1)) {
                                break;
                            }
                            // Clearing the point makes the next add_ call
                            // Init_IDAViewerControlEvents again, which looks the point up afresh
                            // and builds a new list.
                            m__IDAViewerControlEventsCP = null;
                            m_a_IDAViewerControlEventsHelpers = null;
                            // Removes at most one helper per call, even if the same delegate was
                            // added several times.
                            break;
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same steps as add_Resume, but the new helper holds only a Pause delegate, and it shares
        /// the one connection point and list with every other event type.
        /// </summary>
        public override void add_Pause(_IDAViewerControlEvents_PauseEventHandler _IDAViewerControlEvents_Pause)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    // Whichever add_ accessor runs first on a fresh instance does the lookup; a
                    // later add_Pause reuses it.
                    if ((m__IDAViewerControlEventsCP == null)) {
                        Init_IDAViewerControlEvents();
                    }
                    _IDAViewerControlEvents_SinkHelper helper;
                    helper = new _IDAViewerControlEvents_SinkHelper();
                    int tmp_dwCookie;
                    // Each Pause subscription gets its own Advise call and cookie on the shared
                    // point; two Pause handlers become two helpers, not one helper with a combined
                    // delegate.
                    m__IDAViewerControlEventsCP.Advise(helper, out tmp_dwCookie);
                    helper.m_dwCookie = tmp_dwCookie;
                    // Only the Pause slot is set, so remove_Pause is the only remove_ accessor
                    // that can match this helper.
                    helper.m_PauseDelegate = _IDAViewerControlEvents_Pause;
                    this.m_a_IDAViewerControlEventsHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Searches only the Pause slot of each helper and ends the registration of the first
        /// match.
        /// </summary>
        public override void remove_Pause(_IDAViewerControlEvents_PauseEventHandler _IDAViewerControlEvents_Pause)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    int len;
                    len = (this.m_a_IDAViewerControlEventsHelpers == null) ? 0 : this.m_a_IDAViewerControlEventsHelpers.Count;
                    // Keeping the bound read before the loop is consistent because the loop ends
                    // with break straight after its single RemoveAt, so it never indexes the
                    // shortened list.
                    for (int i = 0; (i < len); i = (i + 1)) {
                        _IDAViewerControlEvents_SinkHelper helper;
                        helper = ((_IDAViewerControlEvents_SinkHelper)(this.m_a_IDAViewerControlEventsHelpers[i]));
                        // Helpers added for other events have no Pause delegate set by their add_
                        // accessor, so the null test skips them before Equals is called.
                        if (((helper.m_PauseDelegate != null) 
                                    && helper.m_PauseDelegate.Equals(_IDAViewerControlEvents_Pause))) {
                            this.m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                            m__IDAViewerControlEventsCP.Unadvise(helper.m_dwCookie);
                            // Example: with Pause, Stop and KeyUp helpers, len is 3; removing the
                            // Pause helper leaves the point and list for the other two.
                            if ((len > 1)) {
                                break;
                            }
                            // Reached only when the removed helper was the last one, so no
                            // registration remains on the point being dropped.
                            m__IDAViewerControlEventsCP = null;
                            m_a_IDAViewerControlEventsHelpers = null;
                            break;
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Registers a Stop handler. Because of the lock, two threads adding their first handlers
        /// at the same moment still cause just one lookup.
        /// </summary>
        public override void add_Stop(_IDAViewerControlEvents_StopEventHandler _IDAViewerControlEvents_Stop)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    // Example: on a fresh instance, the first add_Stop finds null and calls Init;
                    // a second add_Stop finds the point already set and goes straight to Advise.
                    if ((m__IDAViewerControlEventsCP == null)) {
                        Init_IDAViewerControlEvents();
                    }
                    _IDAViewerControlEvents_SinkHelper helper;
                    helper = new _IDAViewerControlEvents_SinkHelper();
                    int tmp_dwCookie;
                    // The helper is registered with the same connection point that every other
                    // event type uses.
                    m__IDAViewerControlEventsCP.Advise(helper, out tmp_dwCookie);
                    helper.m_dwCookie = tmp_dwCookie;
                    helper.m_StopDelegate = _IDAViewerControlEvents_Stop;
                    this.m_a_IDAViewerControlEventsHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Searches only the Stop slot of each helper and ends the registration of the first match.
        /// </summary>
        public override void remove_Stop(_IDAViewerControlEvents_StopEventHandler _IDAViewerControlEvents_Stop)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    int len;
                    // With a null list, for example remove_Stop called after every handler is
                    // gone, len is 0 and the call does nothing.
                    len = (this.m_a_IDAViewerControlEventsHelpers == null) ? 0 : this.m_a_IDAViewerControlEventsHelpers.Count;
                    for (int i = 0; (i < len); i = (i + 1)) {
                        _IDAViewerControlEvents_SinkHelper helper;
                        helper = ((_IDAViewerControlEvents_SinkHelper)(this.m_a_IDAViewerControlEventsHelpers[i]));
                        if (((helper.m_StopDelegate != null) 
                                    && helper.m_StopDelegate.Equals(_IDAViewerControlEvents_Stop))) {
                            this.m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                            // Unadvise receives the cookie that Advise returned for this helper,
                            // so only this Stop registration ends.
                            m__IDAViewerControlEventsCP.Unadvise(helper.m_dwCookie);
                            // Example: with Stop, KeyUp and Click helpers, len is 3, the Stop
                            // helper goes and the point stays for the other two.
                            if ((len > 1)) {
                                break;
                            }
                            // Both fields are cleared together, keeping the rule that the list is
                            // null exactly when the point is null.
                            m__IDAViewerControlEventsCP = null;
                            m_a_IDAViewerControlEventsHelpers = null;
                            break;
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Registers an Error handler through its own helper and cookie on the shared connection
        /// point.
        /// </summary>
        public override void add_Error(_IDAViewerControlEvents_ErrorEventHandler _IDAViewerControlEvents_Error)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((m__IDAViewerControlEventsCP == null)) {
                        Init_IDAViewerControlEvents();
                    }
                    _IDAViewerControlEvents_SinkHelper helper;
                    helper = new _IDAViewerControlEvents_SinkHelper();
                    int tmp_dwCookie;
                    // If the lookup just above threw, this line is never reached and the list
                    // stays unchanged.
                    m__IDAViewerControlEventsCP.Advise(helper, out tmp_dwCookie);
                    helper.m_dwCookie = tmp_dwCookie;
                    // The Error delegate is stored while the lock is still held, so a remove_Error
                    // on another thread cannot run before the helper is complete.
                    helper.m_ErrorDelegate = _IDAViewerControlEvents_Error;
                    this.m_a_IDAViewerControlEventsHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Searches only the Error slot of each helper and ends the registration of the first
        /// match.
        /// </summary>
        public override void remove_Error(_IDAViewerControlEvents_ErrorEventHandler _IDAViewerControlEvents_Error)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    int len;
                    len = (this.m_a_IDAViewerControlEventsHelpers == null) ? 0 : this.m_a_IDAViewerControlEventsHelpers.Count;
                    for (int i = 0; (i < len); i = (i + 1)) {
                        _IDAViewerControlEvents_SinkHelper helper;
                        helper = ((_IDAViewerControlEvents_SinkHelper)(this.m_a_IDAViewerControlEventsHelpers[i]));
                        // The null test comes first, so helpers added for other events, whose
                        // Error slot this accessor never set, are skipped without a comparison.
                        if (((helper.m_ErrorDelegate != null) 
                                    && helper.m_ErrorDelegate.Equals(_IDAViewerControlEvents_Error))) {
                            this.m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                            // Ends just this helper's registration; other Error handlers added
                            // separately keep their own cookies and stay registered.
                            m__IDAViewerControlEventsCP.Unadvise(helper.m_dwCookie);
                            if ((len > 1)) {
                                break;
                            }
                            // The last helper is gone, so the point is released; a later add_Error
                            // looks it up again through Init_IDAViewerControlEvents.
                            m__IDAViewerControlEventsCP = null;
                            m_a_IDAViewerControlEventsHelpers = null;
                            break;
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Registers a KeyDown handler. As with every add_ accessor, each call adds exactly one
        /// helper on success.
        /// </summary>
        public override void add_KeyDown(_IDAViewerControlEvents_KeyDownEventHandler _IDAViewerControlEvents_KeyDown)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((m__IDAViewerControlEventsCP == null)) {
                        Init_IDAViewerControlEvents();
                    }
                    _IDAViewerControlEvents_SinkHelper helper;
                    helper = new _IDAViewerControlEvents_SinkHelper();
                    int tmp_dwCookie;
                    // The out cookie is written back to the helper on the next line, before the
                    // helper enters the list.
                    m__IDAViewerControlEventsCP.Advise(helper, out tmp_dwCookie);
                    helper.m_dwCookie = tmp_dwCookie;
                    // Only the KeyDown slot is set; remove_KeyDown is the only remove_ accessor
                    // that compares against it.
                    helper.m_KeyDownDelegate = _IDAViewerControlEvents_KeyDown;
                    this.m_a_IDAViewerControlEventsHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Searches only the KeyDown slot of each helper and ends the registration of the first
        /// match.
        /// </summary>
        public override void remove_KeyDown(_IDAViewerControlEvents_KeyDownEventHandler _IDAViewerControlEvents_KeyDown)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    int len;
                    len = (this.m_a_IDAViewerControlEventsHelpers == null) ? 0 : this.m_a_IDAViewerControlEventsHelpers.Count;
                    for (int i = 0; (i < len); i = (i + 1)) {
                        _IDAViewerControlEvents_SinkHelper helper;
                        helper = ((_IDAViewerControlEvents_SinkHelper)(this.m_a_IDAViewerControlEventsHelpers[i]));
                        if (((helper.m_KeyDownDelegate != null) 
                                    && helper.m_KeyDownDelegate.Equals(_IDAViewerControlEvents_KeyDown))) {
                            // The list is updated before Unadvise is called.
                            this.m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                            m__IDAViewerControlEventsCP.Unadvise(helper.m_dwCookie);
                            // Example: a single KeyDown helper gives len 1, so after its removal
                            // the point and list are both set to null.
                            if ((len > 1)) {
                                break;
                            }
                            // After this, the list field is null, which the len computation of
                            // every remove_ accessor already handles.
                            m__IDAViewerControlEventsCP = null;
                            m_a_IDAViewerControlEventsHelpers = null;
                            break;
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Registers a KeyUp handler with its own helper and Advise cookie.
        /// </summary>
        public override void add_KeyUp(_IDAViewerControlEvents_KeyUpEventHandler _IDAViewerControlEvents_KeyUp)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    // The point is null both before the first add and after a remove_ has dropped
                    // the last helper; either way the lookup runs again here.
                    if ((m__IDAViewerControlEventsCP == null)) {
                        Init_IDAViewerControlEvents();
                    }
                    _IDAViewerControlEvents_SinkHelper helper;
                    helper = new _IDAViewerControlEvents_SinkHelper();
                    int tmp_dwCookie;
                    m__IDAViewerControlEventsCP.Advise(helper, out tmp_dwCookie);
                    helper.m_dwCookie = tmp_dwCookie;
                    // Only the KeyUp slot of this helper is filled.
                    helper.m_KeyUpDelegate = _IDAViewerControlEvents_KeyUp;
                    this.m_a_IDAViewerControlEventsHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Searches only the KeyUp slot of each helper and ends the registration of the first
        /// match.
        /// </summary>
        public override void remove_KeyUp(_IDAViewerControlEvents_KeyUpEventHandler _IDAViewerControlEvents_KeyUp)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    int len;
                    len = (this.m_a_IDAViewerControlEventsHelpers == null) ? 0 : this.m_a_IDAViewerControlEventsHelpers.Count;
                    for (int i = 0; (i < len); i = (i + 1)) {
                        _IDAViewerControlEvents_SinkHelper helper;
                        helper = ((_IDAViewerControlEvents_SinkHelper)(this.m_a_IDAViewerControlEventsHelpers[i]));
                        // Equality rather than reference identity: a separately created delegate
                        // for the same method and target still finds the helper.
                        if (((helper.m_KeyUpDelegate != null) 
                                    && helper.m_KeyUpDelegate.Equals(_IDAViewerControlEvents_KeyUp))) {
                            this.m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                            m__IDAViewerControlEventsCP.Unadvise(helper.m_dwCookie);
                            // Any remaining helper of any event type keeps the shared point alive,
                            // not just other KeyUp helpers.
                            if ((len > 1)) {
                                break;
                            }
                            m__IDAViewerControlEventsCP = null;
                            m_a_IDAViewerControlEventsHelpers = null;
                            break;
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Registers a KeyPress handler; the lock is held from the null test through adding the
        /// helper to the list.
        /// </summary>
        public override void add_KeyPress(_IDAViewerControlEvents_KeyPressEventHandler _IDAViewerControlEvents_KeyPress)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((m__IDAViewerControlEventsCP == null)) {
                        Init_IDAViewerControlEvents();
                    }
                    _IDAViewerControlEvents_SinkHelper helper;
                    helper = new _IDAViewerControlEvents_SinkHelper();
                    int tmp_dwCookie;
                    // Each KeyPress subscription is a separate registration on the shared point,
                    // identified by its own cookie.
                    m__IDAViewerControlEventsCP.Advise(helper, out tmp_dwCookie);
                    helper.m_dwCookie = tmp_dwCookie;
                    helper.m_KeyPressDelegate = _IDAViewerControlEvents_KeyPress;
                    this.m_a_IDAViewerControlEventsHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Searches only the KeyPress slot of each helper and ends the registration of the first
        /// match.
        /// </summary>
        public override void remove_KeyPress(_IDAViewerControlEvents_KeyPressEventHandler _IDAViewerControlEvents_KeyPress)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    int len;
                    // A null list counts as empty, so this is harmless to call when no handler was
                    // ever added.
                    len = (this.m_a_IDAViewerControlEventsHelpers == null) ? 0 : this.m_a_IDAViewerControlEventsHelpers.Count;
                    for (int i = 0; (i < len); i = (i + 1)) {
                        _IDAViewerControlEvents_SinkHelper helper;
                        helper = ((_IDAViewerControlEvents_SinkHelper)(this.m_a_IDAViewerControlEventsHelpers[i]));
                        if (((helper.m_KeyPressDelegate != null) 
                                    && helper.m_KeyPressDelegate.Equals(_IDAViewerControlEvents_KeyPress))) {
                            this.m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                            m__IDAViewerControlEventsCP.Unadvise(helper.m_dwCookie);
                            // Example: KeyPress and MouseUp helpers give len 2, so only the
                            // KeyPress helper is removed and the point is kept.
                            if ((len > 1)) {
                                break;
                            }
                            m__IDAViewerControlEventsCP = null;
                            m_a_IDAViewerControlEventsHelpers = null;
                            // Ends the loop after the single removal, so the stale len is never
                            // used to index the shortened list.
                            break;
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Registers a Click handler through its own helper and Advise cookie.
        /// </summary>
        public override void add_Click(_IDAViewerControlEvents_ClickEventHandler _IDAViewerControlEvents_Click)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((m__IDAViewerControlEventsCP == null)) {
                        Init_IDAViewerControlEvents();
                    }
                    _IDAViewerControlEvents_SinkHelper helper;
                    helper = new _IDAViewerControlEvents_SinkHelper();
                    int tmp_dwCookie;
                    // If Advise throws, the finally below releases the lock and no helper for this
                    // delegate exists.
                    m__IDAViewerControlEventsCP.Advise(helper, out tmp_dwCookie);
                    helper.m_dwCookie = tmp_dwCookie;
                    helper.m_ClickDelegate = _IDAViewerControlEvents_Click;
                    this.m_a_IDAViewerControlEventsHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Searches only the Click slot of each helper and ends the registration of the first
        /// match.
        /// </summary>
        public override void remove_Click(_IDAViewerControlEvents_ClickEventHandler _IDAViewerControlEvents_Click)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    int len;
                    len = (this.m_a_IDAViewerControlEventsHelpers == null) ? 0 : this.m_a_IDAViewerControlEventsHelpers.Count;
                    for (int i = 0; (i < len); i = (i + 1)) {
                        _IDAViewerControlEvents_SinkHelper helper;
                        helper = ((_IDAViewerControlEvents_SinkHelper)(this.m_a_IDAViewerControlEventsHelpers[i]));
                        // Only helpers created by add_Click have this slot set, so the null test
                        // filters the shared list down to Click helpers.
                        if (((helper.m_ClickDelegate != null) 
                                    && helper.m_ClickDelegate.Equals(_IDAViewerControlEvents_Click))) {
                            this.m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                            m__IDAViewerControlEventsCP.Unadvise(helper.m_dwCookie);
                            // Example: with only one Click helper left and nothing else, len is 1
                            // and both fields are reset after the Unadvise.
                            if ((len > 1)) {
                                break;
                            }
                            m__IDAViewerControlEventsCP = null;
                            m_a_IDAViewerControlEventsHelpers = null;
                            break;
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Registers a MouseMove handler; the helper holds only the MouseMove delegate.
        /// </summary>
        public override void add_MouseMove(_IDAViewerControlEvents_MouseMoveEventHandler _IDAViewerControlEvents_MouseMove)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((m__IDAViewerControlEventsCP == null)) {
                        Init_IDAViewerControlEvents();
                    }
                    _IDAViewerControlEvents_SinkHelper helper;
                    helper = new _IDAViewerControlEvents_SinkHelper();
                    int tmp_dwCookie;
                    // Advise on the same point that all other event types use; the cookie becomes
                    // this helper's identity for Unadvise.
                    m__IDAViewerControlEventsCP.Advise(helper, out tmp_dwCookie);
                    helper.m_dwCookie = tmp_dwCookie;
                    helper.m_MouseMoveDelegate = _IDAViewerControlEvents_MouseMove;
                    this.m_a_IDAViewerControlEventsHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Searches only the MouseMove slot of each helper and ends the registration of the first
        /// match.
        /// </summary>
        public override void remove_MouseMove(_IDAViewerControlEvents_MouseMoveEventHandler _IDAViewerControlEvents_MouseMove)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    int len;
                    len = (this.m_a_IDAViewerControlEventsHelpers == null) ? 0 : this.m_a_IDAViewerControlEventsHelpers.Count;
                    for (int i = 0; (i < len); i = (i + 1)) {
                        _IDAViewerControlEvents_SinkHelper helper;
                        helper = ((_IDAViewerControlEvents_SinkHelper)(this.m_a_IDAViewerControlEventsHelpers[i]));
                        if (((helper.m_MouseMoveDelegate != null) 
                                    && helper.m_MouseMoveDelegate.Equals(_IDAViewerControlEvents_MouseMove))) {
                            this.m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                            // Unadvise uses this helper's own cookie, so other MouseMove handlers
                            // stay registered.
                            m__IDAViewerControlEventsCP.Unadvise(helper.m_dwCookie);
                            if ((len > 1)) {
                                break;
                            }
                            m__IDAViewerControlEventsCP = null;
                            m_a_IDAViewerControlEventsHelpers = null;
                            // At most one helper is removed, so a delegate added twice needs two
                            // calls to remove it fully.
                            break;
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Registers a MouseDown handler through its own helper and Advise cookie.
        /// </summary>
        public override void add_MouseDown(_IDAViewerControlEvents_MouseDownEventHandler _IDAViewerControlEvents_MouseDown)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((m__IDAViewerControlEventsCP == null)) {
                        Init_IDAViewerControlEvents();
                    }
                    _IDAViewerControlEvents_SinkHelper helper;
                    helper = new _IDAViewerControlEvents_SinkHelper();
                    int tmp_dwCookie;
                    m__IDAViewerControlEventsCP.Advise(helper, out tmp_dwCookie);
                    helper.m_dwCookie = tmp_dwCookie;
                    // Only the MouseDown slot is set on this helper.
                    helper.m_MouseDownDelegate = _IDAViewerControlEvents_MouseDown;
                    this.m_a_IDAViewerControlEventsHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Searches only the MouseDown slot of each helper and ends the registration of the first
        /// match.
        /// </summary>
        public override void remove_MouseDown(_IDAViewerControlEvents_MouseDownEventHandler _IDAViewerControlEvents_MouseDown)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    int len;
                    len = (this.m_a_IDAViewerControlEventsHelpers == null) ? 0 : this.m_a_IDAViewerControlEventsHelpers.Count;
                    for (int i = 0; (i < len); i = (i + 1)) {
                        _IDAViewerControlEvents_SinkHelper helper;
                        helper = ((_IDAViewerControlEvents_SinkHelper)(this.m_a_IDAViewerControlEventsHelpers[i]));
                        if (((helper.m_MouseDownDelegate != null) 
                                    && helper.m_MouseDownDelegate.Equals(_IDAViewerControlEvents_MouseDown))) {
                            this.m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                            m__IDAViewerControlEventsCP.Unadvise(helper.m_dwCookie);
                            if ((len > 1)) {
                                // Other helpers remain, so the shared point and list must stay for
                                // them.
                                break;
                            }
                            // Reached only with len equal to 1, meaning the helper just removed
                            // was the only one.
                            m__IDAViewerControlEventsCP = null;
                            m_a_IDAViewerControlEventsHelpers = null;
                            break;
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Registers a MouseUp handler through its own helper and Advise cookie.
        /// </summary>
        public override void add_MouseUp(_IDAViewerControlEvents_MouseUpEventHandler _IDAViewerControlEvents_MouseUp)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((m__IDAViewerControlEventsCP == null)) {
                        Init_IDAViewerControlEvents();
                    }
                    _IDAViewerControlEvents_SinkHelper helper;
                    helper = new _IDAViewerControlEvents_SinkHelper();
                    int tmp_dwCookie;
                    m__IDAViewerControlEventsCP.Advise(helper, out tmp_dwCookie);
                    helper.m_dwCookie = tmp_dwCookie;
                    helper.m_MouseUpDelegate = _IDAViewerControlEvents_MouseUp;
                    // The helper joins the same list that holds the helpers of every other event
                    // type.
                    this.m_a_IDAViewerControlEventsHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Searches only the MouseUp slot of each helper and ends the registration of the first
        /// match.
        /// </summary>
        public override void remove_MouseUp(_IDAViewerControlEvents_MouseUpEventHandler _IDAViewerControlEvents_MouseUp)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    int len;
                    len = (this.m_a_IDAViewerControlEventsHelpers == null) ? 0 : this.m_a_IDAViewerControlEventsHelpers.Count;
                    for (int i = 0; (i < len); i = (i + 1)) {
                        _IDAViewerControlEvents_SinkHelper helper;
                        helper = ((_IDAViewerControlEvents_SinkHelper)(this.m_a_IDAViewerControlEventsHelpers[i]));
                        if (((helper.m_MouseUpDelegate != null) 
                                    && helper.m_MouseUpDelegate.Equals(_IDAViewerControlEvents_MouseUp))) {
                            this.m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                            // Unadvise ends this helper's registration on the shared point by its
                            // cookie.
                            m__IDAViewerControlEventsCP.Unadvise(helper.m_dwCookie);
                            if ((len > 1)) {
                                break;
                            }
                            m__IDAViewerControlEventsCP = null;
                            m_a_IDAViewerControlEventsHelpers = null;
                            break;
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Registers a Start handler through its own helper and Advise cookie.
        /// </summary>
        public override void add_Start(_IDAViewerControlEvents_StartEventHandler _IDAViewerControlEvents_Start)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((m__IDAViewerControlEventsCP == null)) {
                        Init_IDAViewerControlEvents();
                    }
                    _IDAViewerControlEvents_SinkHelper helper;
                    helper = new _IDAViewerControlEvents_SinkHelper();
                    int tmp_dwCookie;
                    m__IDAViewerControlEventsCP.Advise(helper, out tmp_dwCookie);
                    helper.m_dwCookie = tmp_dwCookie;
                    // Only the Start slot is set, which remove_Start checks for null before
                    // comparing.
                    helper.m_StartDelegate = _IDAViewerControlEvents_Start;
                    this.m_a_IDAViewerControlEventsHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Searches only the Start slot of each helper and ends the registration of the first
        /// match.
        /// </summary>
        public override void remove_Start(_IDAViewerControlEvents_StartEventHandler _IDAViewerControlEvents_Start)
        {
            unchecked {
                System.Threading.Monitor.Enter(this);
                try {
                    int len;
                    len = (this.m_a_IDAViewerControlEventsHelpers == null) ? 0 : this.m_a_IDAViewerControlEventsHelpers.Count;
                    for (int i = 0; (i < len); i = (i + 1)) {
                        _IDAViewerControlEvents_SinkHelper helper;
                        helper = ((_IDAViewerControlEvents_SinkHelper)(this.m_a_IDAViewerControlEventsHelpers[i]));
                        if (((helper.m_StartDelegate != null) 
                                    && helper.m_StartDelegate.Equals(_IDAViewerControlEvents_Start))) {
                            this.m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                            m__IDAViewerControlEventsCP.Unadvise(helper.m_dwCookie);
                            // Example: Start and Error helpers give len 2, so removing Start keeps
                            // the point for the Error helper.
                            if ((len > 1)) {
                                break;
                            }
                            // With the last helper gone, both fields return to the state they had
                            // right after construction.
                            m__IDAViewerControlEventsCP = null;
                            m_a_IDAViewerControlEventsHelpers = null;
                            break;
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Does no work; the connection point and helper list stay null until the first add_
        /// accessor runs.
        /// </summary>
        public DAViewerControlWindowed()
        {
        }
        
        /// <summary>
        /// Runs the Finalize method obtained through reflection from System.Object on this
        /// instance, then tells the garbage collector not to finalize it again.
        /// </summary>
        public virtual void Dispose()
        {
            // Finalize is a protected member of Object, so the lookup needs the NonPublic and
            // Instance binding flags; Invoke passes no arguments.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).Invoke(this, null);
            // After the explicit call, this keeps the collector from scheduling finalization for
            // the same object later.
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// ComImport with this GUID lets the runtime create and wrap the COM object behind the class,
    /// and FCanCreate marks it as creatable. Every member is extern with InternalCall, so none has
    /// a managed body; the runtime forwards each call to the wrapped COM object.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("D17506C3-6B26-11D0-8914-00C04FC2A0CA")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class DAArray : IDA3Array {
        /// <summary>
        /// The return value arrives as a BSTR and is marshaled into a managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743808)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetClassName();
        
        /// <summary>
        /// The behavior goes across as a COM interface pointer and is marked In only, so nothing is
        /// copied back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743809)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Init([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABehavior toBvr);

        /// <summary>
        /// The double goes by value, and the result comes back as a COM interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743810)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IDABehavior Importance([System.Runtime.InteropServices.InAttribute()] double relativeImportance);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610743811)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IDABehavior RunOnce();
        
        /// <summary>
        /// Takes a number behavior as a COM interface and returns a behavior interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743812)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IDABehavior SubstituteTime([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDANumber xform);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610743813)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchTo([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABehavior SwitchTo);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610743814)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchToNumber([System.Runtime.InteropServices.InAttribute()] double numToSwitchTo);
        
        /// <summary>
        /// The string is marshaled to the COM side as a BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743815)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchToString([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string strToSwitchTo);
        
        /// <summary>
        /// The notifier goes across as a COM interface pointer, marked In only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743816)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IDABehavior Hook([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABvrHook notifier);

        [System.Runtime.InteropServices.DispIdAttribute(1610743817)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IDABehavior Duration([System.Runtime.InteropServices.InAttribute()] double Duration);

        [System.Runtime.InteropServices.DispIdAttribute(1610743818)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IDABehavior DurationAnim([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDANumber Duration);

        /// <summary>
        /// The count is a signed 32-bit value passed by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743819)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IDABehavior Repeat([System.Runtime.InteropServices.InAttribute()] int count);

        [System.Runtime.InteropServices.DispIdAttribute(1610743820)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IDABehavior RepeatForever();

        [System.Runtime.InteropServices.DispIdAttribute(1610743821)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsReady([System.Runtime.InteropServices.InAttribute()] bool bBlock);

        [System.Runtime.InteropServices.DispIdAttribute(1610809344)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IDABehavior NthAnim([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDANumber index_0);

        [System.Runtime.InteropServices.DispIdAttribute(1610809345)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IDANumber Length();
        
        /// <summary>
        /// flag_1 goes across as an unsigned 32-bit value, while the flag of SetElement is a signed
        /// int, so callers that pass the same flag to both must convert it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610874880)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int AddElement([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABehavior b_0, [System.Runtime.InteropServices.InAttribute()] uint flag_1);

        /// <summary>
        /// The element is selected by a signed 32-bit index, the same type AddElement returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610874881)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void RemoveElement([System.Runtime.InteropServices.InAttribute()] int i_0);
        
        /// <summary>
        /// index and flag are signed 32-bit values, and the behavior goes across as an In-only
        /// interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610940416)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetElement([System.Runtime.InteropServices.InAttribute()] int index, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABehavior b, [System.Runtime.InteropServices.InAttribute()] int flag);
        
        /// <summary>
        /// The element comes back as a behavior interface pointer, wrapped by the runtime.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610940417)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IDABehavior GetElement([System.Runtime.InteropServices.InAttribute()] int index);
    }
}
