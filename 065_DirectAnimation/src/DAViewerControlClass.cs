/*
 * Wraps a COM viewer control and implements its event add and remove accessors by advising one
 * sink helper per subscribed handler on a single connection point. The connection point and the
 * list of advised helpers are created lazily by Init_IDAViewerControlEvents on the first add of
 * any event kind. Both are cleared together when a remove takes out the last remaining helper, so
 * the next add looks them up again. Every add and remove locks on the instance, because all event
 * kinds share the same list and connection point. Each helper keeps the cookie returned by Advise,
 * so its removal can Unadvise exactly that sink.
 */
namespace DirectAnimation
{
    using System.Runtime.InteropServices;
    /// <summary>
    /// Class wrapper for the DAViewerControl COM object.
    /// 
    /// Event hook-up is routed through the object's _IDAViewerControlEvents connection point.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("B6FFC24C-7E13-11D0-9B47-00C04FC2F51D")]
    public partial class DAViewerControl : __DAViewerControl, _IDAViewerControlEvents_Event
    {
        /// <summary>
        /// The event sink helpers currently advised on the connection point.
        /// </summary>
        private System.Collections.ArrayList m_a_IDAViewerControlEventsHelpers;

        /// <summary>
        /// This is the connection point on the outgoing interface that was last used for the event hook-up.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m__IDAViewerControlEventsCP;

        /// <summary>
        /// This private function is meant to initialize the connection point event mechanism.
        /// </summary>
        private void Init_IDAViewerControlEvents()
        {
            // Receives the connection point from FindConnectionPoint through its out parameter.
            System.Runtime.InteropServices.UCOMIConnectionPoint l_CP = null;
            // The cast asks the COM object for its connection point container; if the object does
            // not expose that interface the cast throws InvalidCastException before either field
            // is changed.
            System.Runtime.InteropServices.UCOMIConnectionPointContainer l_CPC = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)this;
            // These sixteen bytes, passed to the Guid(byte[]) constructor, form the interface ID
            // whose connection point is requested; the constructor throws unless the array holds
            // exactly 16 bytes.
            System.Guid l_IID = new System.Guid(new byte[] {
                        0x74,
                        0xf2,
                        0x84,
                        0x35,
                        0xea,
                        0x61,
                        0xd2,
                        0x11,
                        0x8b,
                        0xd9,
                        0x0,
                        0xc0,
                        0x4f,
                        0xc2,
                        0xf5,
                        0x1d});
            // The ID is passed by reference because the COM signature takes it that way; the found
            // connection point comes back in l_CP.
            l_CPC.FindConnectionPoint(ref l_IID, out l_CP);
            // Stored so that every add and remove method in this class advises and unadvises on
            // the same connection point.
            m__IDAViewerControlEventsCP = l_CP;
            // A new empty list replaces any earlier one; callers invoke this only while the
            // connection point field is null, which here happens before the first subscription or
            // after a remove dropped the last helper, so no listed helper is lost.
            m_a_IDAViewerControlEventsHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// IDAViewerControlEvents event hook up method to register that a client cares about a speciffic event.
        /// </summary>
        public override void add_Resume(_IDAViewerControlEvents_ResumeEventHandler value)
        {
            // Locks on the instance so that concurrent add and remove calls for any event kind do
            // not interleave their changes to the shared list and connection point fields.
            System.Threading.Monitor.Enter(this);
            try
            {
                // Receives the cookie from Advise; the initial zero is overwritten when Advise
                // returns.
                int i = 0;
                // A null connection point means no subscription is live, so the lookup and a new
                // empty helper list are set up first.
                if ((m__IDAViewerControlEventsCP == null))
                {
                    this.Init_IDAViewerControlEvents();
                }
                // Each subscription gets its own helper, so adding the same handler twice advises
                // two sinks with two cookies.
                _IDAViewerControlEvents_SinkHelper l_Helper = new _IDAViewerControlEvents_SinkHelper();
                // The helper is advised as the sink before its delegate field is set; the
                // connection point hands back a cookie that identifies this one advise.
                m__IDAViewerControlEventsCP.Advise(l_Helper, out i);
                // Kept on the helper because remove_Resume must pass the same cookie to Unadvise.
                l_Helper.m_dwCookie = i;
                // Only the Resume field is set on this helper; remove_Resume matches helpers by
                // that field alone.
                l_Helper.m_ResumeDelegate = value;
                // Listed only after Advise returned; if Advise throws, the helper is never
                // recorded and the finally block still releases the lock.
                m_a_IDAViewerControlEventsHelpers.Add(l_Helper);
            }
            finally
            {
                // Exit in finally pairs with Enter so an exception from the lookup or Advise does
                // not leave the instance locked.
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// IDAViewerControlEvents event remove method to unregister that a client no longer cares about a speciffic event.
        /// </summary>
        public override void remove_Resume(_IDAViewerControlEvents_ResumeEventHandler value)
        {
            // Takes the same instance lock as the add methods, so the list cannot change between
            // reading its count and removing an entry.
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null list means no add has run since construction or the last helper was
                // already removed, so there is nothing to unadvise.
                if ((m_a_IDAViewerControlEventsHelpers == null))
                {
                    return;
                }
                // The count is read before the loop and tested after a match to tell whether the
                // matched helper was the last one.
                int l_HelperCount = m_a_IDAViewerControlEventsHelpers.Count;
                // The loop stops at the first match, so RemoveAt never shifts entries under a
                // running index; if nothing matches, the loop ends with no change.
                for (int i = 0; (i < l_HelperCount); i = (i + 1))
                {
                    _IDAViewerControlEvents_SinkHelper l_Helper = ((_IDAViewerControlEvents_SinkHelper)(m_a_IDAViewerControlEventsHelpers[i]));
                    // Helpers made by other add methods have a null Resume field and are skipped;
                    // delegate Equals compares target and method, so a handler built anew from the
                    // same method on the same object still matches.
                    if (((l_Helper.m_ResumeDelegate != null) 
                                && l_Helper.m_ResumeDelegate.Equals(value)))
                    {
                        // Only the first matching helper is removed; if the same handler was added
                        // twice, a second remove is needed for the second helper.
                        m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                        // The cookie saved at add time tells the connection point which sink to
                        // drop.
                        m__IDAViewerControlEventsCP.Unadvise(l_Helper.m_dwCookie);
                        // Example: with three helpers listed the count read was 3, so after one
                        // removal the loop exits and the other two stay advised.
                        if ((l_HelperCount > 1))
                        {
                            break;
                        }
                        // Reached only when the count read was 1, so the list is now empty; both
                        // fields are cleared together and the next add runs
                        // Init_IDAViewerControlEvents again.
                        m__IDAViewerControlEventsCP = null;
                        m_a_IDAViewerControlEventsHelpers = null;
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
        /// IDAViewerControlEvents event hook up method to register that a client cares about a speciffic event.
        /// </summary>
        public override void add_Pause(_IDAViewerControlEvents_PauseEventHandler value)
        {
            // Same instance lock as the other accessors, so a Pause add cannot run while a remove
            // for another event kind is changing the list.
            System.Threading.Monitor.Enter(this);
            try
            {
                int i = 0;
                // The first add of any event kind, Pause included, triggers the lookup; later adds
                // reuse the stored connection point.
                if ((m__IDAViewerControlEventsCP == null))
                {
                    this.Init_IDAViewerControlEvents();
                }
                _IDAViewerControlEvents_SinkHelper l_Helper = new _IDAViewerControlEvents_SinkHelper();
                // Advise writes a fresh cookie into i for this helper; the cookie differs per
                // advise, not per event kind.
                m__IDAViewerControlEventsCP.Advise(l_Helper, out i);
                l_Helper.m_dwCookie = i;
                // Setting only the Pause delegate ties this helper to remove_Pause, which looks at
                // this field alone.
                l_Helper.m_PauseDelegate = value;
                // From here the helper counts toward the total that any remove uses to decide
                // whether the connection point is kept.
                m_a_IDAViewerControlEventsHelpers.Add(l_Helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// IDAViewerControlEvents event remove method to unregister that a client no longer cares about a speciffic event.
        /// </summary>
        public override void remove_Pause(_IDAViewerControlEvents_PauseEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Returns without effect when nothing was ever added or the last helper was
                // already removed.
                if ((m_a_IDAViewerControlEventsHelpers == null))
                {
                    return;
                }
                // Example: after one add_Pause and one add_Click the count is 2, so removing the
                // Pause helper leaves the Click helper and the connection point in place.
                int l_HelperCount = m_a_IDAViewerControlEventsHelpers.Count;
                for (int i = 0; (i < l_HelperCount); i = (i + 1))
                {
                    _IDAViewerControlEvents_SinkHelper l_Helper = ((_IDAViewerControlEvents_SinkHelper)(m_a_IDAViewerControlEventsHelpers[i]));
                    // The null check skips helpers made by other add methods, whose Pause field
                    // was never set.
                    if (((l_Helper.m_PauseDelegate != null) 
                                && l_Helper.m_PauseDelegate.Equals(value)))
                    {
                        m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                        // Unadvise runs after RemoveAt; if it throws, the helper is already gone
                        // from the list and the finally block still releases the lock.
                        m__IDAViewerControlEventsCP.Unadvise(l_Helper.m_dwCookie);
                        if ((l_HelperCount > 1))
                        {
                            break;
                        }
                        // With no helper left the connection point is dropped, so a later add
                        // performs a fresh lookup.
                        m__IDAViewerControlEventsCP = null;
                        m_a_IDAViewerControlEventsHelpers = null;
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
        /// IDAViewerControlEvents event hook up method to register that a client cares about a speciffic event.
        /// </summary>
        public override void add_Stop(_IDAViewerControlEvents_StopEventHandler value)
        {
            // Serializes this add with all other adds and removes on the instance.
            System.Threading.Monitor.Enter(this);
            try
            {
                int i = 0;
                // A null field here can follow a remove that cleared the last helper, not only a
                // newly constructed instance.
                if ((m__IDAViewerControlEventsCP == null))
                {
                    this.Init_IDAViewerControlEvents();
                }
                // The helper type has a separate delegate field for each event kind; one helper
                // serves one subscription.
                _IDAViewerControlEvents_SinkHelper l_Helper = new _IDAViewerControlEvents_SinkHelper();
                // The connection point now holds this helper as a sink and returns its cookie.
                m__IDAViewerControlEventsCP.Advise(l_Helper, out i);
                l_Helper.m_dwCookie = i;
                // Stored in the Stop field only; the helper's other delegate fields are left as
                // constructed.
                l_Helper.m_StopDelegate = value;
                m_a_IDAViewerControlEventsHelpers.Add(l_Helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// IDAViewerControlEvents event remove method to unregister that a client no longer cares about a speciffic event.
        /// </summary>
        public override void remove_Stop(_IDAViewerControlEvents_StopEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Guards against a remove before any add, or after everything was removed.
                if ((m_a_IDAViewerControlEventsHelpers == null))
                {
                    return;
                }
                int l_HelperCount = m_a_IDAViewerControlEventsHelpers.Count;
                // Walks the helpers in the order they were added, so the earliest matching Stop
                // subscription is the one removed.
                for (int i = 0; (i < l_HelperCount); i = (i + 1))
                {
                    _IDAViewerControlEvents_SinkHelper l_Helper = ((_IDAViewerControlEvents_SinkHelper)(m_a_IDAViewerControlEventsHelpers[i]));
                    if (((l_Helper.m_StopDelegate != null) 
                                && l_Helper.m_StopDelegate.Equals(value)))
                    {
                        // Taken out of the list before Unadvise, so the list stops referring to a
                        // sink the connection point is about to drop.
                        m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                        m__IDAViewerControlEventsCP.Unadvise(l_Helper.m_dwCookie);
                        // The count is the value read before RemoveAt, so greater than 1 means at
                        // least one other helper remains advised.
                        if ((l_HelperCount > 1))
                        {
                            break;
                        }
                        // Clearing both fields restores the state a new instance starts in.
                        m__IDAViewerControlEventsCP = null;
                        m_a_IDAViewerControlEventsHelpers = null;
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
        /// IDAViewerControlEvents event hook up method to register that a client cares about a speciffic event.
        /// </summary>
        public override void add_Error(_IDAViewerControlEvents_ErrorEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int i = 0;
                // Lazy setup: the connection point and helper list exist only while at least one
                // subscription is advised.
                if ((m__IDAViewerControlEventsCP == null))
                {
                    this.Init_IDAViewerControlEvents();
                }
                _IDAViewerControlEvents_SinkHelper l_Helper = new _IDAViewerControlEvents_SinkHelper();
                // The cookie handed back here is the only link between this helper and its advise
                // on the connection point.
                m__IDAViewerControlEventsCP.Advise(l_Helper, out i);
                l_Helper.m_dwCookie = i;
                // Only m_ErrorDelegate is filled, so remove_Error is the only remove method that
                // can find this helper.
                l_Helper.m_ErrorDelegate = value;
                m_a_IDAViewerControlEventsHelpers.Add(l_Helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// IDAViewerControlEvents event remove method to unregister that a client no longer cares about a speciffic event.
        /// </summary>
        public override void remove_Error(_IDAViewerControlEvents_ErrorEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Nothing has been advised, so there is no helper to search.
                if ((m_a_IDAViewerControlEventsHelpers == null))
                {
                    return;
                }
                int l_HelperCount = m_a_IDAViewerControlEventsHelpers.Count;
                for (int i = 0; (i < l_HelperCount); i = (i + 1))
                {
                    _IDAViewerControlEvents_SinkHelper l_Helper = ((_IDAViewerControlEvents_SinkHelper)(m_a_IDAViewerControlEventsHelpers[i]));
                    // Matches by delegate equality on the Error field; a handler never added
                    // leaves the list unchanged.
                    if (((l_Helper.m_ErrorDelegate != null) 
                                && l_Helper.m_ErrorDelegate.Equals(value)))
                    {
                        m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                        m__IDAViewerControlEventsCP.Unadvise(l_Helper.m_dwCookie);
                        // Example: one Error helper listed gives a count of 1, so this test fails
                        // and both shared fields are reset below.
                        if ((l_HelperCount > 1))
                        {
                            break;
                        }
                        // The connection point is released here only after Unadvise for the last
                        // sink.
                        m__IDAViewerControlEventsCP = null;
                        m_a_IDAViewerControlEventsHelpers = null;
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
        /// IDAViewerControlEvents event hook up method to register that a client cares about a speciffic event.
        /// </summary>
        public override void add_KeyDown(_IDAViewerControlEvents_KeyDownEventHandler value)
        {
            // Locks the instance, the same object every accessor in this class locks on.
            System.Threading.Monitor.Enter(this);
            try
            {
                int i = 0;
                // Runs Init_IDAViewerControlEvents only when no connection point is held, so an
                // existing list is kept.
                if ((m__IDAViewerControlEventsCP == null))
                {
                    this.Init_IDAViewerControlEvents();
                }
                _IDAViewerControlEvents_SinkHelper l_Helper = new _IDAViewerControlEvents_SinkHelper();
                // Each KeyDown add advises its own sink, even for a handler already subscribed.
                m__IDAViewerControlEventsCP.Advise(l_Helper, out i);
                l_Helper.m_dwCookie = i;
                // The KeyDown field identifies this helper to remove_KeyDown.
                l_Helper.m_KeyDownDelegate = value;
                m_a_IDAViewerControlEventsHelpers.Add(l_Helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// IDAViewerControlEvents event remove method to unregister that a client no longer cares about a speciffic event.
        /// </summary>
        public override void remove_KeyDown(_IDAViewerControlEvents_KeyDownEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // A remove with nothing subscribed returns at once.
                if ((m_a_IDAViewerControlEventsHelpers == null))
                {
                    return;
                }
                int l_HelperCount = m_a_IDAViewerControlEventsHelpers.Count;
                for (int i = 0; (i < l_HelperCount); i = (i + 1))
                {
                    _IDAViewerControlEvents_SinkHelper l_Helper = ((_IDAViewerControlEvents_SinkHelper)(m_a_IDAViewerControlEventsHelpers[i]));
                    // The Equals call runs only on a non-null field, so helpers of other event
                    // kinds never take part in the comparison.
                    if (((l_Helper.m_KeyDownDelegate != null) 
                                && l_Helper.m_KeyDownDelegate.Equals(value)))
                    {
                        m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                        // Drops this sink from the connection point using the cookie Advise
                        // returned.
                        m__IDAViewerControlEventsCP.Unadvise(l_Helper.m_dwCookie);
                        if ((l_HelperCount > 1))
                        {
                            break;
                        }
                        // Only the final remove reaches this point; the connection point is looked
                        // up again on the next add.
                        m__IDAViewerControlEventsCP = null;
                        m_a_IDAViewerControlEventsHelpers = null;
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
        /// IDAViewerControlEvents event hook up method to register that a client cares about a speciffic event.
        /// </summary>
        public override void add_KeyUp(_IDAViewerControlEvents_KeyUpEventHandler value)
        {
            // Same lock as every other accessor, since all of them share the helper list.
            System.Threading.Monitor.Enter(this);
            try
            {
                int i = 0;
                // After the last helper was removed this field is null again, so a new lookup and
                // list follow.
                if ((m__IDAViewerControlEventsCP == null))
                {
                    this.Init_IDAViewerControlEvents();
                }
                _IDAViewerControlEvents_SinkHelper l_Helper = new _IDAViewerControlEvents_SinkHelper();
                m__IDAViewerControlEventsCP.Advise(l_Helper, out i);
                // The cookie is needed later by remove_KeyUp to call Unadvise.
                l_Helper.m_dwCookie = i;
                // Marks this helper as a KeyUp subscription; the other delegate fields stay as
                // constructed.
                l_Helper.m_KeyUpDelegate = value;
                m_a_IDAViewerControlEventsHelpers.Add(l_Helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// IDAViewerControlEvents event remove method to unregister that a client no longer cares about a speciffic event.
        /// </summary>
        public override void remove_KeyUp(_IDAViewerControlEvents_KeyUpEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_a_IDAViewerControlEventsHelpers == null))
                {
                    return;
                }
                // The count taken here is compared after the match, not the count after RemoveAt.
                int l_HelperCount = m_a_IDAViewerControlEventsHelpers.Count;
                for (int i = 0; (i < l_HelperCount); i = (i + 1))
                {
                    _IDAViewerControlEvents_SinkHelper l_Helper = ((_IDAViewerControlEvents_SinkHelper)(m_a_IDAViewerControlEventsHelpers[i]));
                    // A handler added twice has two helpers; this match takes the earlier one.
                    if (((l_Helper.m_KeyUpDelegate != null) 
                                && l_Helper.m_KeyUpDelegate.Equals(value)))
                    {
                        m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                        // After this call the connection point no longer holds this sink.
                        m__IDAViewerControlEventsCP.Unadvise(l_Helper.m_dwCookie);
                        if ((l_HelperCount > 1))
                        {
                            break;
                        }
                        // Both shared fields are cleared together so the null check on the list in
                        // the remove methods stays valid.
                        m__IDAViewerControlEventsCP = null;
                        m_a_IDAViewerControlEventsHelpers = null;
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
        /// IDAViewerControlEvents event hook up method to register that a client cares about a speciffic event.
        /// </summary>
        public override void add_KeyPress(_IDAViewerControlEvents_KeyPressEventHandler value)
        {
            // Locks for the whole add, including the lookup and Advise.
            System.Threading.Monitor.Enter(this);
            try
            {
                int i = 0;
                // First subscription of any event kind sets up the connection point and an empty
                // list.
                if ((m__IDAViewerControlEventsCP == null))
                {
                    this.Init_IDAViewerControlEvents();
                }
                _IDAViewerControlEvents_SinkHelper l_Helper = new _IDAViewerControlEvents_SinkHelper();
                // Advise gives this sink its own cookie.
                m__IDAViewerControlEventsCP.Advise(l_Helper, out i);
                l_Helper.m_dwCookie = i;
                // Only the KeyPress field is set, so only remove_KeyPress can find this helper.
                l_Helper.m_KeyPressDelegate = value;
                m_a_IDAViewerControlEventsHelpers.Add(l_Helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// IDAViewerControlEvents event remove method to unregister that a client no longer cares about a speciffic event.
        /// </summary>
        public override void remove_KeyPress(_IDAViewerControlEvents_KeyPressEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Returns when nothing is listed.
                if ((m_a_IDAViewerControlEventsHelpers == null))
                {
                    return;
                }
                int l_HelperCount = m_a_IDAViewerControlEventsHelpers.Count;
                for (int i = 0; (i < l_HelperCount); i = (i + 1))
                {
                    _IDAViewerControlEvents_SinkHelper l_Helper = ((_IDAViewerControlEvents_SinkHelper)(m_a_IDAViewerControlEventsHelpers[i]));
                    // Skips helpers whose KeyPress field is null, that is, helpers made by other
                    // add methods.
                    if (((l_Helper.m_KeyPressDelegate != null) 
                                && l_Helper.m_KeyPressDelegate.Equals(value)))
                    {
                        m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                        // Releases this sink on the connection point by its stored cookie.
                        m__IDAViewerControlEventsCP.Unadvise(l_Helper.m_dwCookie);
                        if ((l_HelperCount > 1))
                        {
                            break;
                        }
                        // Last helper gone: the connection point reference is dropped along with
                        // the list.
                        m__IDAViewerControlEventsCP = null;
                        m_a_IDAViewerControlEventsHelpers = null;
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
        /// IDAViewerControlEvents event hook up method to register that a client cares about a speciffic event.
        /// </summary>
        public override void add_Click(_IDAViewerControlEvents_ClickEventHandler value)
        {
            // Instance lock shared with every accessor.
            System.Threading.Monitor.Enter(this);
            try
            {
                int i = 0;
                // The lookup happens here only if no subscription is live.
                if ((m__IDAViewerControlEventsCP == null))
                {
                    this.Init_IDAViewerControlEvents();
                }
                _IDAViewerControlEvents_SinkHelper l_Helper = new _IDAViewerControlEvents_SinkHelper();
                // Advises a new sink and receives its cookie.
                m__IDAViewerControlEventsCP.Advise(l_Helper, out i);
                l_Helper.m_dwCookie = i;
                // Click field only; remove_Click matches on it.
                l_Helper.m_ClickDelegate = value;
                m_a_IDAViewerControlEventsHelpers.Add(l_Helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// IDAViewerControlEvents event remove method to unregister that a client no longer cares about a speciffic event.
        /// </summary>
        public override void remove_Click(_IDAViewerControlEvents_ClickEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Nothing to do if no helper is listed.
                if ((m_a_IDAViewerControlEventsHelpers == null))
                {
                    return;
                }
                int l_HelperCount = m_a_IDAViewerControlEventsHelpers.Count;
                for (int i = 0; (i < l_HelperCount); i = (i + 1))
                {
                    _IDAViewerControlEvents_SinkHelper l_Helper = ((_IDAViewerControlEvents_SinkHelper)(m_a_IDAViewerControlEventsHelpers[i]));
                    // Compares only the Click field, by delegate equality.
                    if (((l_Helper.m_ClickDelegate != null) 
                                && l_Helper.m_ClickDelegate.Equals(value)))
                    {
                        m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                        m__IDAViewerControlEventsCP.Unadvise(l_Helper.m_dwCookie);
                        // Greater than 1 means another helper of some event kind is still advised,
                        // so the shared fields are kept.
                        if ((l_HelperCount > 1))
                        {
                            break;
                        }
                        // Reached only when the matched helper was the only one listed.
                        m__IDAViewerControlEventsCP = null;
                        m_a_IDAViewerControlEventsHelpers = null;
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
        /// IDAViewerControlEvents event hook up method to register that a client cares about a speciffic event.
        /// </summary>
        public override void add_MouseMove(_IDAViewerControlEvents_MouseMoveEventHandler value)
        {
            // Serializes with all other adds and removes.
            System.Threading.Monitor.Enter(this);
            try
            {
                int i = 0;
                // A null connection point means a fresh lookup is needed.
                if ((m__IDAViewerControlEventsCP == null))
                {
                    this.Init_IDAViewerControlEvents();
                }
                _IDAViewerControlEvents_SinkHelper l_Helper = new _IDAViewerControlEvents_SinkHelper();
                // One sink advised per MouseMove subscription.
                m__IDAViewerControlEventsCP.Advise(l_Helper, out i);
                l_Helper.m_dwCookie = i;
                // Ties this helper to remove_MouseMove.
                l_Helper.m_MouseMoveDelegate = value;
                m_a_IDAViewerControlEventsHelpers.Add(l_Helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// IDAViewerControlEvents event remove method to unregister that a client no longer cares about a speciffic event.
        /// </summary>
        public override void remove_MouseMove(_IDAViewerControlEvents_MouseMoveEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Early return when no helper is listed.
                if ((m_a_IDAViewerControlEventsHelpers == null))
                {
                    return;
                }
                int l_HelperCount = m_a_IDAViewerControlEventsHelpers.Count;
                for (int i = 0; (i < l_HelperCount); i = (i + 1))
                {
                    _IDAViewerControlEvents_SinkHelper l_Helper = ((_IDAViewerControlEvents_SinkHelper)(m_a_IDAViewerControlEventsHelpers[i]));
                    // Only helpers whose MouseMove field equals the handler match.
                    if (((l_Helper.m_MouseMoveDelegate != null) 
                                && l_Helper.m_MouseMoveDelegate.Equals(value)))
                    {
                        m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                        // Uses the cookie stored by add_MouseMove.
                        m__IDAViewerControlEventsCP.Unadvise(l_Helper.m_dwCookie);
                        if ((l_HelperCount > 1))
                        {
                            break;
                        }
                        // With the last helper removed, both shared fields are reset.
                        m__IDAViewerControlEventsCP = null;
                        m_a_IDAViewerControlEventsHelpers = null;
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
        /// IDAViewerControlEvents event hook up method to register that a client cares about a speciffic event.
        /// </summary>
        public override void add_MouseDown(_IDAViewerControlEvents_MouseDownEventHandler value)
        {
            // Instance lock shared by every accessor.
            System.Threading.Monitor.Enter(this);
            try
            {
                int i = 0;
                // Sets up the connection point only on the first live subscription.
                if ((m__IDAViewerControlEventsCP == null))
                {
                    this.Init_IDAViewerControlEvents();
                }
                _IDAViewerControlEvents_SinkHelper l_Helper = new _IDAViewerControlEvents_SinkHelper();
                // Advises this helper and gets its cookie.
                m__IDAViewerControlEventsCP.Advise(l_Helper, out i);
                l_Helper.m_dwCookie = i;
                // MouseDown field only.
                l_Helper.m_MouseDownDelegate = value;
                m_a_IDAViewerControlEventsHelpers.Add(l_Helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// IDAViewerControlEvents event remove method to unregister that a client no longer cares about a speciffic event.
        /// </summary>
        public override void remove_MouseDown(_IDAViewerControlEvents_MouseDownEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // No listed helpers means nothing to remove.
                if ((m_a_IDAViewerControlEventsHelpers == null))
                {
                    return;
                }
                int l_HelperCount = m_a_IDAViewerControlEventsHelpers.Count;
                for (int i = 0; (i < l_HelperCount); i = (i + 1))
                {
                    _IDAViewerControlEvents_SinkHelper l_Helper = ((_IDAViewerControlEvents_SinkHelper)(m_a_IDAViewerControlEventsHelpers[i]));
                    // The first helper whose MouseDown field equals the handler matches.
                    if (((l_Helper.m_MouseDownDelegate != null) 
                                && l_Helper.m_MouseDownDelegate.Equals(value)))
                    {
                        m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                        // Drops the sink by its cookie.
                        m__IDAViewerControlEventsCP.Unadvise(l_Helper.m_dwCookie);
                        if ((l_HelperCount > 1))
                        {
                            break;
                        }
                        // Last helper removed, so the shared state is reset.
                        m__IDAViewerControlEventsCP = null;
                        m_a_IDAViewerControlEventsHelpers = null;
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
        /// IDAViewerControlEvents event hook up method to register that a client cares about a speciffic event.
        /// </summary>
        public override void add_MouseUp(_IDAViewerControlEvents_MouseUpEventHandler value)
        {
            // Same instance lock as the other accessors.
            System.Threading.Monitor.Enter(this);
            try
            {
                int i = 0;
                // Looks up the connection point only when none is held.
                if ((m__IDAViewerControlEventsCP == null))
                {
                    this.Init_IDAViewerControlEvents();
                }
                _IDAViewerControlEvents_SinkHelper l_Helper = new _IDAViewerControlEvents_SinkHelper();
                // New sink, new cookie.
                m__IDAViewerControlEventsCP.Advise(l_Helper, out i);
                l_Helper.m_dwCookie = i;
                // MouseUp field only.
                l_Helper.m_MouseUpDelegate = value;
                m_a_IDAViewerControlEventsHelpers.Add(l_Helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// IDAViewerControlEvents event remove method to unregister that a client no longer cares about a speciffic event.
        /// </summary>
        public override void remove_MouseUp(_IDAViewerControlEvents_MouseUpEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Nothing listed, nothing to remove.
                if ((m_a_IDAViewerControlEventsHelpers == null))
                {
                    return;
                }
                int l_HelperCount = m_a_IDAViewerControlEventsHelpers.Count;
                for (int i = 0; (i < l_HelperCount); i = (i + 1))
                {
                    _IDAViewerControlEvents_SinkHelper l_Helper = ((_IDAViewerControlEvents_SinkHelper)(m_a_IDAViewerControlEventsHelpers[i]));
                    // Matches only on the MouseUp field.
                    if (((l_Helper.m_MouseUpDelegate != null) 
                                && l_Helper.m_MouseUpDelegate.Equals(value)))
                    {
                        m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                        // Unadvises this sink by its stored cookie.
                        m__IDAViewerControlEventsCP.Unadvise(l_Helper.m_dwCookie);
                        if ((l_HelperCount > 1))
                        {
                            break;
                        }
                        // Reset when the last helper was removed.
                        m__IDAViewerControlEventsCP = null;
                        m_a_IDAViewerControlEventsHelpers = null;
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
        /// IDAViewerControlEvents event hook up method to register that a client cares about a speciffic event.
        /// </summary>
        public override void add_Start(_IDAViewerControlEvents_StartEventHandler value)
        {
            // Instance lock shared by every accessor.
            System.Threading.Monitor.Enter(this);
            try
            {
                int i = 0;
                // The first add of any kind performs the lookup.
                if ((m__IDAViewerControlEventsCP == null))
                {
                    this.Init_IDAViewerControlEvents();
                }
                _IDAViewerControlEvents_SinkHelper l_Helper = new _IDAViewerControlEvents_SinkHelper();
                // Advises this helper's sink.
                m__IDAViewerControlEventsCP.Advise(l_Helper, out i);
                l_Helper.m_dwCookie = i;
                // Start field only; remove_Start matches on it.
                l_Helper.m_StartDelegate = value;
                m_a_IDAViewerControlEventsHelpers.Add(l_Helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// IDAViewerControlEvents event remove method to unregister that a client no longer cares about a speciffic event.
        /// </summary>
        public override void remove_Start(_IDAViewerControlEvents_StartEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Returns when nothing is listed.
                if ((m_a_IDAViewerControlEventsHelpers == null))
                {
                    return;
                }
                int l_HelperCount = m_a_IDAViewerControlEventsHelpers.Count;
                for (int i = 0; (i < l_HelperCount); i = (i + 1))
                {
                    _IDAViewerControlEvents_SinkHelper l_Helper = ((_IDAViewerControlEvents_SinkHelper)(m_a_IDAViewerControlEventsHelpers[i]));
                    // Matches only on the Start field.
                    if (((l_Helper.m_StartDelegate != null) 
                                && l_Helper.m_StartDelegate.Equals(value)))
                    {
                        m_a_IDAViewerControlEventsHelpers.RemoveAt(i);
                        // Unadvises by the stored cookie.
                        m__IDAViewerControlEventsCP.Unadvise(l_Helper.m_dwCookie);
                        if ((l_HelperCount > 1))
                        {
                            break;
                        }
                        // Last helper gone: the next add runs Init_IDAViewerControlEvents again.
                        m__IDAViewerControlEventsCP = null;
                        m_a_IDAViewerControlEventsHelpers = null;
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
        /// Releases the event hook-ups and suppresses finalization.
        /// </summary>
        public virtual void Dispose()
        {
            // Looks up the non-public instance Finalize method declared on object through
            // reflection and invokes it on this instance with no arguments.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).Invoke(this, null);
            // Tells the garbage collector not to run this object's finalizer later, since the
            // finalize step was just invoked above.
            System.GC.SuppressFinalize(this);
        }
    }
}
