/*
 * Bridges the ten managed Recordset events to a COM connection point. The first add of any event
 * looks up the connection point and creates a shared list; each add then creates its own sink
 * helper, advises it, and keeps the returned cookie together with that one delegate. Each remove
 * scans the shared list for the first helper whose matching delegate field equals the given
 * handler, unadvises it, and clears the connection point and list once no helper remains. All add
 * and remove methods lock on the instance because they share these two fields.
 */
using System;
using System.Runtime.InteropServices;

namespace ADODB
{
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("00000535-0000-0010-8000-00aa006d2ea4")]
    public partial class Recordset : __Recordset, RecordsetEvents_Event
    {
        /// <summary>
        /// One entry per subscription across all ten events, each helper carrying a single
        /// delegate; null before the first add and after the last remove.
        /// </summary>
        private System.Collections.ArrayList m_aRecordsetEventsHelpers;
        /// <summary>
        /// Non-null exactly when the helper list is non-null, because both are set together here
        /// and cleared together in the remove methods.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_RecordsetEventsCP;
        /// <summary>
        /// Called only by the add methods, inside lock(this), when the connection point field is
        /// null.
        /// </summary>
        private void InitRecordsetEvents()
        {
            System.Runtime.InteropServices.UCOMIConnectionPoint pCP = null;
            // Casting a COM object to this interface asks the object for the connection point
            // container interface; if it is not supported, the cast throws.
            System.Runtime.InteropServices.UCOMIConnectionPointContainer pCPC =
            (System.Runtime.InteropServices.UCOMIConnectionPointContainer)this;
            // Identifies the outgoing event interface whose connection point is looked up next.
            System.Guid tmpGuid = new System.Guid(0x00000266,0x0000,0x0010,0x80,0x00,0x00,0xaa,0x00,0x6d,0x2e,0xa4);
            // The call fills pCP through its out parameter.
            pCPC.FindConnectionPoint(ref tmpGuid, out pCP);
            // The connection point is kept so every later Advise and Unadvise goes through the
            // same one.
            this.m_RecordsetEventsCP = pCP;
            // A new, empty list is created on every initialization, so no helpers from before a
            // full teardown survive.
            this.m_aRecordsetEventsHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        /// Each call subscribes independently: adding the same delegate twice creates two helpers
        /// and two COM advisories.
        /// </summary>
        public override void add_FetchComplete(RecordsetEvents_FetchCompleteEventHandler value)
        {
            lock(this)
            {
                // A null connection point means either no handler was ever added or the last one
                // was removed, and both cases need a fresh lookup.
                if (this.m_RecordsetEventsCP == null)
                {
                    this.InitRecordsetEvents();
                }
                // A new helper for each subscription, so each has its own cookie and can be
                // unadvised alone.
                ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = new ADODB.RecordsetEvents_SinkHelper();
                int cookie = 0;
                // If Advise throws, the helper is never added to the list and the cookie and
                // delegate are never stored.
                this.m_RecordsetEventsCP.Advise(tmpSinkHelper, out cookie);
                // The cookie is the only handle Unadvise accepts, so it must be kept with the
                // helper.
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_FetchCompleteDelegate = value;
                // Goes into the same list every other event uses, which is why remove methods must
                // test their own delegate field.
                this.m_aRecordsetEventsHelpers.Add(tmpSinkHelper);
            };
        }
        /// <summary>
        /// Removes at most one subscription; a delegate added twice needs two remove calls.
        /// </summary>
        public override void remove_FetchComplete(RecordsetEvents_FetchCompleteEventHandler value)
        {
            lock(this)
            {
                // Taken before any removal, so it is the count as it was when the call began.
                int nCount = (this.m_aRecordsetEventsHelpers == null) ? 0 : this.m_aRecordsetEventsHelpers.Count;
                int nIndex = 0;
                // If no handler was ever added, or the last one was removed, the list field is
                // null and the count is taken as zero, so this guard skips the loop.
                if (0 < nCount)
                {
                    for(;;)
                    {
                        // Every list entry is a sink helper, since the add methods are the only
                        // writers.
                        ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = (ADODB.RecordsetEvents_SinkHelper)this.m_aRecordsetEventsHelpers[nIndex];
                        // Helpers created for other events leave this field null, so they are
                        // skipped here.
                        if ((tmpSinkHelper.m_FetchCompleteDelegate != null)
                        && (tmpSinkHelper.m_FetchCompleteDelegate.Equals(value)))
                        {
                            // Only the first match goes. With handler A added twice, the list
                            // holds two helpers and this call removes the one at the lower index.
                            this.m_aRecordsetEventsHelpers.RemoveAt(nIndex);
                            // Uses the cookie saved at add time; the helper has already left the
                            // list, so a throwing Unadvise still leaves it removed.
                            this.m_RecordsetEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
                            // nCount is the pre-removal count. With 3 helpers it is 3, the list
                            // now holds 2, and the shared state stays; with exactly 1, the list is
                            // now empty.
                            if (1 < nCount)
                            {
                                break;
                            }
                            // Dropping both fields makes the next add call InitRecordsetEvents
                            // again. A later remove before any add then sees a null list and
                            // counts zero helpers.
                            this.m_RecordsetEventsCP = null;
                            this.m_aRecordsetEventsHelpers = null;
                            break; // we just removed the last event, so leave
                        }
                        // Stops after checking the last index. With nCount 2, index 0 fails the
                        // match, 0 >= 1 is false, index 1 is checked, and then 1 >= 1 ends the
                        // loop.
                        if (nIndex >= (nCount - 1))
                        {
                            break; // didn't match anything
                        }
                        ++nIndex;
                    }
                };
            };
        }
        /// <summary>
        /// Follows the same pattern as add_FetchComplete, storing the handler in the FetchProgress
        /// field.
        /// </summary>
        public override void add_FetchProgress(RecordsetEvents_FetchProgressEventHandler value)
        {
            lock(this)
            {
                if (this.m_RecordsetEventsCP == null)
                {
                    this.InitRecordsetEvents();
                }
                ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = new ADODB.RecordsetEvents_SinkHelper();
                int cookie = 0;
                // Advise runs before the delegate is stored, all under the instance lock.
                this.m_RecordsetEventsCP.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_FetchProgressDelegate = value;
                this.m_aRecordsetEventsHelpers.Add(tmpSinkHelper);
            };
        }
        /// <summary>
        /// Teardown counts helpers for every event, so removing the last FetchProgress handler
        /// leaves the connection point in place while another event still has one.
        /// </summary>
        public override void remove_FetchProgress(RecordsetEvents_FetchProgressEventHandler value)
        {
            lock(this)
            {
                int nCount = (this.m_aRecordsetEventsHelpers == null) ? 0 : this.m_aRecordsetEventsHelpers.Count;
                int nIndex = 0;
                if (0 < nCount)
                {
                    for(;;)
                    {
                        ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = (ADODB.RecordsetEvents_SinkHelper)this.m_aRecordsetEventsHelpers[nIndex];
                        // Matches by delegate equality, so an equal delegate built separately from
                        // the same method and target also matches.
                        if ((tmpSinkHelper.m_FetchProgressDelegate != null)
                        && (tmpSinkHelper.m_FetchProgressDelegate.Equals(value)))
                        {
                            this.m_aRecordsetEventsHelpers.RemoveAt(nIndex);
                            this.m_RecordsetEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (1 < nCount)
                            {
                                break;
                            }
                            this.m_RecordsetEventsCP = null;
                            this.m_aRecordsetEventsHelpers = null;
                            break; // we just removed the last event, so leave
                        }
                        if (nIndex >= (nCount - 1))
                        {
                            break; // didn't match anything
                        }
                        ++nIndex;
                    }
                };
            };
        }
        /// <summary>
        /// Gives the EndOfRecordset handler its own helper and cookie, in the shared list.
        /// </summary>
        public override void add_EndOfRecordset(RecordsetEvents_EndOfRecordsetEventHandler value)
        {
            lock(this)
            {
                if (this.m_RecordsetEventsCP == null)
                {
                    this.InitRecordsetEvents();
                }
                ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = new ADODB.RecordsetEvents_SinkHelper();
                int cookie = 0;
                this.m_RecordsetEventsCP.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_EndOfRecordsetDelegate = value;
                this.m_aRecordsetEventsHelpers.Add(tmpSinkHelper);
            };
        }
        /// <summary>
        /// The same scan as the other remove methods, matching only on the EndOfRecordset field.
        /// </summary>
        public override void remove_EndOfRecordset(RecordsetEvents_EndOfRecordsetEventHandler value)
        {
            lock(this)
            {
                int nCount = (this.m_aRecordsetEventsHelpers == null) ? 0 : this.m_aRecordsetEventsHelpers.Count;
                int nIndex = 0;
                if (0 < nCount)
                {
                    for(;;)
                    {
                        ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = (ADODB.RecordsetEvents_SinkHelper)this.m_aRecordsetEventsHelpers[nIndex];
                        if ((tmpSinkHelper.m_EndOfRecordsetDelegate != null)
                        && (tmpSinkHelper.m_EndOfRecordsetDelegate.Equals(value)))
                        {
                            this.m_aRecordsetEventsHelpers.RemoveAt(nIndex);
                            // Comparing with the count from before removal decides whether this
                            // was the last helper of any event.
                            this.m_RecordsetEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (1 < nCount)
                            {
                                break;
                            }
                            this.m_RecordsetEventsCP = null;
                            this.m_aRecordsetEventsHelpers = null;
                            break; // we just removed the last event, so leave
                        }
                        if (nIndex >= (nCount - 1))
                        {
                            break; // didn't match anything
                        }
                        ++nIndex;
                    }
                };
            };
        }
        /// <summary>
        /// Lazily initializes the shared connection point and then advises a new helper carrying
        /// the MoveComplete handler.
        /// </summary>
        public override void add_MoveComplete(RecordsetEvents_MoveCompleteEventHandler value)
        {
            lock(this)
            {
                if (this.m_RecordsetEventsCP == null)
                {
                    this.InitRecordsetEvents();
                }
                ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = new ADODB.RecordsetEvents_SinkHelper();
                int cookie = 0;
                this.m_RecordsetEventsCP.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_MoveCompleteDelegate = value;
                this.m_aRecordsetEventsHelpers.Add(tmpSinkHelper);
            };
        }
        /// <summary>
        /// A handler that was never added leaves the list, its count and the connection point
        /// unchanged.
        /// </summary>
        public override void remove_MoveComplete(RecordsetEvents_MoveCompleteEventHandler value)
        {
            lock(this)
            {
                int nCount = (this.m_aRecordsetEventsHelpers == null) ? 0 : this.m_aRecordsetEventsHelpers.Count;
                int nIndex = 0;
                if (0 < nCount)
                {
                    for(;;)
                    {
                        ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = (ADODB.RecordsetEvents_SinkHelper)this.m_aRecordsetEventsHelpers[nIndex];
                        if ((tmpSinkHelper.m_MoveCompleteDelegate != null)
                        && (tmpSinkHelper.m_MoveCompleteDelegate.Equals(value)))
                        {
                            this.m_aRecordsetEventsHelpers.RemoveAt(nIndex);
                            // Unadvise runs after RemoveAt, so a failure here still leaves the
                            // helper out of the list.
                            this.m_RecordsetEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (1 < nCount)
                            {
                                break;
                            }
                            this.m_RecordsetEventsCP = null;
                            this.m_aRecordsetEventsHelpers = null;
                            break; // we just removed the last event, so leave
                        }
                        if (nIndex >= (nCount - 1))
                        {
                            break; // didn't match anything
                        }
                        ++nIndex;
                    }
                };
            };
        }
        /// <summary>
        /// Registers a WillMove handler; handlers that are equal but added separately each get
        /// their own advisory.
        /// </summary>
        public override void add_WillMove(RecordsetEvents_WillMoveEventHandler value)
        {
            lock(this)
            {
                if (this.m_RecordsetEventsCP == null)
                {
                    this.InitRecordsetEvents();
                }
                ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = new ADODB.RecordsetEvents_SinkHelper();
                int cookie = 0;
                this.m_RecordsetEventsCP.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_WillMoveDelegate = value;
                this.m_aRecordsetEventsHelpers.Add(tmpSinkHelper);
            };
        }
        /// <summary>
        /// With a null list the count is zero, so nothing is scanned and the call returns.
        /// </summary>
        public override void remove_WillMove(RecordsetEvents_WillMoveEventHandler value)
        {
            lock(this)
            {
                int nCount = (this.m_aRecordsetEventsHelpers == null) ? 0 : this.m_aRecordsetEventsHelpers.Count;
                int nIndex = 0;
                if (0 < nCount)
                {
                    for(;;)
                    {
                        // The index never exceeds nCount - 1, because the end test below runs
                        // before each increment.
                        ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = (ADODB.RecordsetEvents_SinkHelper)this.m_aRecordsetEventsHelpers[nIndex];
                        if ((tmpSinkHelper.m_WillMoveDelegate != null)
                        && (tmpSinkHelper.m_WillMoveDelegate.Equals(value)))
                        {
                            this.m_aRecordsetEventsHelpers.RemoveAt(nIndex);
                            this.m_RecordsetEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (1 < nCount)
                            {
                                break;
                            }
                            this.m_RecordsetEventsCP = null;
                            this.m_aRecordsetEventsHelpers = null;
                            break; // we just removed the last event, so leave
                        }
                        if (nIndex >= (nCount - 1))
                        {
                            break; // didn't match anything
                        }
                        ++nIndex;
                    }
                };
            };
        }
        /// <summary>
        /// Adds a RecordsetChangeComplete subscription through the shared connection point.
        /// </summary>
        public override void add_RecordsetChangeComplete(RecordsetEvents_RecordsetChangeCompleteEventHandler value)
        {
            lock(this)
            {
                if (this.m_RecordsetEventsCP == null)
                {
                    this.InitRecordsetEvents();
                }
                ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = new ADODB.RecordsetEvents_SinkHelper();
                int cookie = 0;
                this.m_RecordsetEventsCP.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_RecordsetChangeCompleteDelegate = value;
                this.m_aRecordsetEventsHelpers.Add(tmpSinkHelper);
            };
        }
        /// <summary>
        /// Removes the first RecordsetChangeComplete helper whose delegate equals the argument.
        /// </summary>
        public override void remove_RecordsetChangeComplete(RecordsetEvents_RecordsetChangeCompleteEventHandler value)
        {
            lock(this)
            {
                int nCount = (this.m_aRecordsetEventsHelpers == null) ? 0 : this.m_aRecordsetEventsHelpers.Count;
                int nIndex = 0;
                if (0 < nCount)
                {
                    for(;;)
                    {
                        ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = (ADODB.RecordsetEvents_SinkHelper)this.m_aRecordsetEventsHelpers[nIndex];
                        if ((tmpSinkHelper.m_RecordsetChangeCompleteDelegate != null)
                        && (tmpSinkHelper.m_RecordsetChangeCompleteDelegate.Equals(value)))
                        {
                            this.m_aRecordsetEventsHelpers.RemoveAt(nIndex);
                            this.m_RecordsetEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (1 < nCount)
                            {
                                break;
                            }
                            // Reached only when the list held one helper at entry, so both fields
                            // return to their never-subscribed state.
                            this.m_RecordsetEventsCP = null;
                            this.m_aRecordsetEventsHelpers = null;
                            break; // we just removed the last event, so leave
                        }
                        if (nIndex >= (nCount - 1))
                        {
                            break; // didn't match anything
                        }
                        ++nIndex;
                    }
                };
            };
        }
        /// <summary>
        /// Adds a WillChangeRecordset subscription, initializing the connection point first if
        /// needed.
        /// </summary>
        public override void add_WillChangeRecordset(RecordsetEvents_WillChangeRecordsetEventHandler value)
        {
            lock(this)
            {
                if (this.m_RecordsetEventsCP == null)
                {
                    this.InitRecordsetEvents();
                }
                ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = new ADODB.RecordsetEvents_SinkHelper();
                int cookie = 0;
                this.m_RecordsetEventsCP.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_WillChangeRecordsetDelegate = value;
                this.m_aRecordsetEventsHelpers.Add(tmpSinkHelper);
            };
        }
        /// <summary>
        /// Only helpers whose WillChangeRecordset field equals the argument qualify.
        /// </summary>
        public override void remove_WillChangeRecordset(RecordsetEvents_WillChangeRecordsetEventHandler value)
        {
            lock(this)
            {
                int nCount = (this.m_aRecordsetEventsHelpers == null) ? 0 : this.m_aRecordsetEventsHelpers.Count;
                int nIndex = 0;
                if (0 < nCount)
                {
                    for(;;)
                    {
                        ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = (ADODB.RecordsetEvents_SinkHelper)this.m_aRecordsetEventsHelpers[nIndex];
                        if ((tmpSinkHelper.m_WillChangeRecordsetDelegate != null)
                        && (tmpSinkHelper.m_WillChangeRecordsetDelegate.Equals(value)))
                        {
                            this.m_aRecordsetEventsHelpers.RemoveAt(nIndex);
                            this.m_RecordsetEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (1 < nCount)
                            {
                                break;
                            }
                            this.m_RecordsetEventsCP = null;
                            this.m_aRecordsetEventsHelpers = null;
                            break; // we just removed the last event, so leave
                        }
                        if (nIndex >= (nCount - 1))
                        {
                            break; // didn't match anything
                        }
                        ++nIndex;
                    }
                };
            };
        }
        /// <summary>
        /// Adds a RecordChangeComplete subscription; a helper is kept for as long as its handler
        /// stays subscribed.
        /// </summary>
        public override void add_RecordChangeComplete(RecordsetEvents_RecordChangeCompleteEventHandler value)
        {
            lock(this)
            {
                if (this.m_RecordsetEventsCP == null)
                {
                    this.InitRecordsetEvents();
                }
                ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = new ADODB.RecordsetEvents_SinkHelper();
                int cookie = 0;
                this.m_RecordsetEventsCP.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_RecordChangeCompleteDelegate = value;
                this.m_aRecordsetEventsHelpers.Add(tmpSinkHelper);
            };
        }
        /// <summary>
        /// Removes one RecordChangeComplete subscription and tears down the shared state if it was
        /// the last helper.
        /// </summary>
        public override void remove_RecordChangeComplete(RecordsetEvents_RecordChangeCompleteEventHandler value)
        {
            lock(this)
            {
                int nCount = (this.m_aRecordsetEventsHelpers == null) ? 0 : this.m_aRecordsetEventsHelpers.Count;
                int nIndex = 0;
                if (0 < nCount)
                {
                    for(;;)
                    {
                        ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = (ADODB.RecordsetEvents_SinkHelper)this.m_aRecordsetEventsHelpers[nIndex];
                        if ((tmpSinkHelper.m_RecordChangeCompleteDelegate != null)
                        && (tmpSinkHelper.m_RecordChangeCompleteDelegate.Equals(value)))
                        {
                            this.m_aRecordsetEventsHelpers.RemoveAt(nIndex);
                            this.m_RecordsetEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (1 < nCount)
                            {
                                break;
                            }
                            this.m_RecordsetEventsCP = null;
                            this.m_aRecordsetEventsHelpers = null;
                            break; // we just removed the last event, so leave
                        }
                        if (nIndex >= (nCount - 1))
                        {
                            break; // didn't match anything
                        }
                        ++nIndex;
                    }
                };
            };
        }
        /// <summary>
        /// Adds a WillChangeRecord subscription with its own cookie.
        /// </summary>
        public override void add_WillChangeRecord(RecordsetEvents_WillChangeRecordEventHandler value)
        {
            lock(this)
            {
                if (this.m_RecordsetEventsCP == null)
                {
                    this.InitRecordsetEvents();
                }
                ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = new ADODB.RecordsetEvents_SinkHelper();
                int cookie = 0;
                this.m_RecordsetEventsCP.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_WillChangeRecordDelegate = value;
                this.m_aRecordsetEventsHelpers.Add(tmpSinkHelper);
            };
        }
        /// <summary>
        /// Same single-match removal, keyed on the WillChangeRecord field.
        /// </summary>
        public override void remove_WillChangeRecord(RecordsetEvents_WillChangeRecordEventHandler value)
        {
            lock(this)
            {
                int nCount = (this.m_aRecordsetEventsHelpers == null) ? 0 : this.m_aRecordsetEventsHelpers.Count;
                int nIndex = 0;
                if (0 < nCount)
                {
                    for(;;)
                    {
                        ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = (ADODB.RecordsetEvents_SinkHelper)this.m_aRecordsetEventsHelpers[nIndex];
                        if ((tmpSinkHelper.m_WillChangeRecordDelegate != null)
                        && (tmpSinkHelper.m_WillChangeRecordDelegate.Equals(value)))
                        {
                            this.m_aRecordsetEventsHelpers.RemoveAt(nIndex);
                            this.m_RecordsetEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (1 < nCount)
                            {
                                break;
                            }
                            this.m_RecordsetEventsCP = null;
                            this.m_aRecordsetEventsHelpers = null;
                            break; // we just removed the last event, so leave
                        }
                        if (nIndex >= (nCount - 1))
                        {
                            break; // didn't match anything
                        }
                        ++nIndex;
                    }
                };
            };
        }
        /// <summary>
        /// Adds a FieldChangeComplete subscription to the shared helper list.
        /// </summary>
        public override void add_FieldChangeComplete(RecordsetEvents_FieldChangeCompleteEventHandler value)
        {
            lock(this)
            {
                if (this.m_RecordsetEventsCP == null)
                {
                    this.InitRecordsetEvents();
                }
                ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = new ADODB.RecordsetEvents_SinkHelper();
                int cookie = 0;
                this.m_RecordsetEventsCP.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_FieldChangeCompleteDelegate = value;
                this.m_aRecordsetEventsHelpers.Add(tmpSinkHelper);
            };
        }
        /// <summary>
        /// Removes the first matching FieldChangeComplete helper.
        /// </summary>
        public override void remove_FieldChangeComplete(RecordsetEvents_FieldChangeCompleteEventHandler value)
        {
            lock(this)
            {
                int nCount = (this.m_aRecordsetEventsHelpers == null) ? 0 : this.m_aRecordsetEventsHelpers.Count;
                int nIndex = 0;
                if (0 < nCount)
                {
                    for(;;)
                    {
                        ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = (ADODB.RecordsetEvents_SinkHelper)this.m_aRecordsetEventsHelpers[nIndex];
                        if ((tmpSinkHelper.m_FieldChangeCompleteDelegate != null)
                        && (tmpSinkHelper.m_FieldChangeCompleteDelegate.Equals(value)))
                        {
                            this.m_aRecordsetEventsHelpers.RemoveAt(nIndex);
                            this.m_RecordsetEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (1 < nCount)
                            {
                                break;
                            }
                            this.m_RecordsetEventsCP = null;
                            this.m_aRecordsetEventsHelpers = null;
                            break; // we just removed the last event, so leave
                        }
                        if (nIndex >= (nCount - 1))
                        {
                            break; // didn't match anything
                        }
                        ++nIndex;
                    }
                };
            };
        }
        /// <summary>
        /// Adds a WillChangeField subscription; the add methods share this structure and differ
        /// only in the delegate field they set.
        /// </summary>
        public override void add_WillChangeField(RecordsetEvents_WillChangeFieldEventHandler value)
        {
            lock(this)
            {
                if (this.m_RecordsetEventsCP == null)
                {
                    this.InitRecordsetEvents();
                }
                ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = new ADODB.RecordsetEvents_SinkHelper();
                int cookie = 0;
                this.m_RecordsetEventsCP.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_WillChangeFieldDelegate = value;
                this.m_aRecordsetEventsHelpers.Add(tmpSinkHelper);
            };
        }
        /// <summary>
        /// Removes one WillChangeField subscription; clearing both shared fields happens only when
        /// it was the sole helper of any event.
        /// </summary>
        public override void remove_WillChangeField(RecordsetEvents_WillChangeFieldEventHandler value)
        {
            lock(this)
            {
                int nCount = (this.m_aRecordsetEventsHelpers == null) ? 0 : this.m_aRecordsetEventsHelpers.Count;
                int nIndex = 0;
                if (0 < nCount)
                {
                    for(;;)
                    {
                        ADODB.RecordsetEvents_SinkHelper tmpSinkHelper = (ADODB.RecordsetEvents_SinkHelper)this.m_aRecordsetEventsHelpers[nIndex];
                        if ((tmpSinkHelper.m_WillChangeFieldDelegate != null)
                        && (tmpSinkHelper.m_WillChangeFieldDelegate.Equals(value)))
                        {
                            this.m_aRecordsetEventsHelpers.RemoveAt(nIndex);
                            this.m_RecordsetEventsCP.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (1 < nCount)
                            {
                                break;
                            }
                            // Both fields go null together, keeping them either both set or both
                            // null.
                            this.m_RecordsetEventsCP = null;
                            this.m_aRecordsetEventsHelpers = null;
                            break; // we just removed the last event, so leave
                        }
                        if (nIndex >= (nCount - 1))
                        {
                            break; // didn't match anything
                        }
                        ++nIndex;
                    }
                };
            };
        }
        /// <summary>
        /// Runs finalization at once and then stops the garbage collector from running it again.
        /// </summary>
        public virtual void Dispose()
        {
            // Invoking the base Finalize through reflection uses virtual dispatch, so any override
            // on this instance's type is what runs.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).Invoke(this, null);
            // Without this, the finalizer could run a second time when the object is collected.
            System.GC.SuppressFinalize(this);
        }
    }
}
