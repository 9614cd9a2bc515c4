/*
 * Connects .NET event handlers on this Connection to a COM connection point, using one sink helper
 * object per subscribed handler. The first add to any of the nine events runs
 * InitConnectionEvents, which looks up the connection point and creates the helper list. Each add
 * then creates a ConnectionEvents_SinkHelper, advises it, keeps its cookie and stores the handler
 * in the one delegate field for that event. Each remove finds the first helper whose field for
 * that event equals the handler, unadvises it by cookie and drops it, resetting both shared fields
 * once the list is empty. All accessors lock on this object because they share those two fields.
 */
namespace ADODB
{
    using System;
    using System.Runtime.InteropServices;
    using System.Collections;

#pragma warning disable 0108

    [Guid("00000514-0000-0010-8000-00AA006D2EA4")]
    [ClassInterface(ClassInterfaceType.None)]
    public partial class Connection : ADODB.__Connection, ADODB.ConnectionEvents_Event
    {
        /// <summary>
        /// Every advised sink helper across all nine event kinds, in the order added. It is null
        /// before the first add and again after the last helper is removed, and its count decides
        /// when the connection point is released.
        /// </summary>
        private ArrayList m_aConnectionEventsHelpers;
        /// <summary>
        /// Connection point set by InitConnectionEvents. Every add accessor treats null here as the
        /// signal to run that setup. It is set back to null together with the list when the last
        /// helper is removed.
        /// </summary>
        private UCOMIConnectionPoint m_ConnectionEventsCP;
        /// <summary>
        /// Called only from add accessors, under the lock, while m_ConnectionEventsCP is null. It
        /// asks this object for its connection point container, looks up the connection point for
        /// the interface ID below, and starts an empty helper list. Both fields are assigned only
        /// after the cast and the lookup return, so if either throws, neither field changes and the
        /// exception leaves the add accessor after the lock is released.
        /// </summary>
        private void InitConnectionEvents()
        {
            UCOMIConnectionPoint pCP = null;
            UCOMIConnectionPointContainer CPContainer = (UCOMIConnectionPointContainer)this;
            // FindConnectionPoint takes the interface ID by ref, so the ID has to be held in a
            // local variable rather than passed as an expression.
            System.Guid tmpGUID = new System.Guid("00000400-0000-0010-8000-00AA006D2EA4");
            CPContainer.FindConnectionPoint(ref tmpGUID, out pCP);
            this.m_ConnectionEventsCP = pCP;
            m_aConnectionEventsHelpers = new ArrayList();
        }

        /// <summary>
        /// Handlers are kept in the shared helper list, not in a delegate field on this class, so
        /// subscribing has a COM side effect (an Advise) and each handler holds its own advise
        /// cookie.
        /// </summary>
        public override event ADODB.ConnectionEvents_DisconnectEventHandler Disconnect
        {
            add
            {
                // Enter paired with Exit in finally keeps the lock balanced even when
                // initialization or Advise throws. All add and remove accessors of all nine events
                // lock on this same object.
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Lazy setup: the connection point is looked up only when the first handler of
                    // any kind is added, and again after a full unsubscribe has reset it.
                    if (null == this.m_ConnectionEventsCP)
                    {
                        InitConnectionEvents();
                    }

                    // A fresh helper is made for every add, even for a handler that is already
                    // subscribed. Two adds of the same delegate give two helpers, two cookies and
                    // two calls per event.
                    ConnectionEvents_SinkHelper SinkHelper = new ConnectionEvents_SinkHelper();
                    Int32 Cookie;
                    // Advise hands the helper to the connection point and returns the cookie that
                    // Unadvise needs later. If Advise throws, the helper is never put in the list,
                    // so there is nothing to remove.
                    this.m_ConnectionEventsCP.Advise(SinkHelper, out Cookie);
                    SinkHelper.m_dwCookie = Cookie;
                    // Only this one field is set, so this helper forwards just Disconnect and
                    // answers every other callback on the interface with 0.
                    SinkHelper.m_DisconnectDelegate = value;

                    // The helper is added only after Advise succeeded, so every entry in the list
                    // carries a cookie from the connection point.
                    m_aConnectionEventsHelpers.Add(SinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // A null list (no handler ever added, or all of them removed) gives zero
                    // items. The loop is then skipped, so removing an unknown handler changes
                    // nothing.
                    Int32 nItems = (m_aConnectionEventsHelpers == null) ? 0 : m_aConnectionEventsHelpers.Count;
                    Int32 i = 0;
                    // Linear search in subscription order. The first match is taken, so with
                    // duplicates the earliest one added is unadvised first.
                    for (i = 0; i < nItems; i++)
                    {
                        ConnectionEvents_SinkHelper SinkHelper = (ConnectionEvents_SinkHelper)m_aConnectionEventsHelpers[i];
                        // Equals matches equal delegates (same method and target), not only the
                        // same instance. Helpers whose field for this event is null are skipped,
                        // so a null handler that was added is never matched here.
                        if ((SinkHelper.m_DisconnectDelegate != null) && (SinkHelper.m_DisconnectDelegate.Equals(value) == true))
                        {
                            // The helper leaves the list before Unadvise runs. If Unadvise throws,
                            // the helper is already untracked and the reset below is skipped.
                            m_aConnectionEventsHelpers.RemoveAt(i);
                            this.m_ConnectionEventsCP.Unadvise(SinkHelper.m_dwCookie);
                            // nItems is the count before RemoveAt, so 1 means the list is now
                            // empty. Example: handler A on Disconnect and B on InfoMessage give
                            // two helpers. Removing A sees nItems 2 and keeps the connection
                            // point; removing B then sees 1 and clears both fields, so the next
                            // add looks the connection point up again.
                            if (nItems == 1)
                            {
                                this.m_ConnectionEventsCP = null;
                                m_aConnectionEventsHelpers = null;
                            }
                            // Stops after one match, because RemoveAt shifted later entries down
                            // and nItems is now stale. Going on would skip an entry and could
                            // index past the end of the list.
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add/remove scheme as Disconnect; the handler goes into the helper's ConnectComplete
        /// field. Its helpers share the list, so they count toward the emptiness test in every
        /// other event's remove.
        /// </summary>
        public override event ADODB.ConnectionEvents_ConnectCompleteEventHandler ConnectComplete
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (null == this.m_ConnectionEventsCP)
                    {
                        InitConnectionEvents();
                    }

                    ConnectionEvents_SinkHelper SinkHelper = new ConnectionEvents_SinkHelper();
                    Int32 Cookie;
                    this.m_ConnectionEventsCP.Advise(SinkHelper, out Cookie);
                    SinkHelper.m_dwCookie = Cookie;
                    // Helpers built by the add accessors in this class carry at most one non-null
                    // delegate, so this assignment decides which event the helper forwards.
                    SinkHelper.m_ConnectCompleteDelegate = value;

                    m_aConnectionEventsHelpers.Add(SinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    Int32 nItems = (m_aConnectionEventsHelpers == null) ? 0 : m_aConnectionEventsHelpers.Count;
                    Int32 i = 0;
                    for (i = 0; i < nItems; i++)
                    {
                        ConnectionEvents_SinkHelper SinkHelper = (ConnectionEvents_SinkHelper)m_aConnectionEventsHelpers[i];
                        // Only helpers created by ConnectComplete's add have this field set, so
                        // the search never removes a helper subscribed to another event.
                        if ((SinkHelper.m_ConnectCompleteDelegate != null) && (SinkHelper.m_ConnectCompleteDelegate.Equals(value) == true))
                        {
                            m_aConnectionEventsHelpers.RemoveAt(i);
                            this.m_ConnectionEventsCP.Unadvise(SinkHelper.m_dwCookie);
                            if (nItems == 1)
                            {
                                this.m_ConnectionEventsCP = null;
                                m_aConnectionEventsHelpers = null;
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
        }

        /// <summary>
        /// The WillConnect handler reaches the connection string, user ID, password and options by
        /// ref through the helper, so values it assigns go back to the caller of the sink.
        /// </summary>
        public override event ADODB.ConnectionEvents_WillConnectEventHandler WillConnect
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (null == this.m_ConnectionEventsCP)
                    {
                        InitConnectionEvents();
                    }

                    ConnectionEvents_SinkHelper SinkHelper = new ConnectionEvents_SinkHelper();
                    Int32 Cookie;
                    this.m_ConnectionEventsCP.Advise(SinkHelper, out Cookie);
                    SinkHelper.m_dwCookie = Cookie;
                    SinkHelper.m_WillConnectDelegate = value;

                    // Each add appends one entry, so with n handlers across all events the list
                    // holds n helpers and n cookies.
                    m_aConnectionEventsHelpers.Add(SinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // The count is read under the same lock as the adds, so it cannot change while
                    // the loop runs.
                    Int32 nItems = (m_aConnectionEventsHelpers == null) ? 0 : m_aConnectionEventsHelpers.Count;
                    Int32 i = 0;
                    for (i = 0; i < nItems; i++)
                    {
                        ConnectionEvents_SinkHelper SinkHelper = (ConnectionEvents_SinkHelper)m_aConnectionEventsHelpers[i];
                        if ((SinkHelper.m_WillConnectDelegate != null) && (SinkHelper.m_WillConnectDelegate.Equals(value) == true))
                        {
                            m_aConnectionEventsHelpers.RemoveAt(i);
                            this.m_ConnectionEventsCP.Unadvise(SinkHelper.m_dwCookie);
                            // Reset happens only when this helper was the last of any kind. With
                            // one WillConnect and one ExecuteComplete handler, removing the
                            // WillConnect one leaves the connection point in place for the other.
                            if (nItems == 1)
                            {
                                this.m_ConnectionEventsCP = null;
                                m_aConnectionEventsHelpers = null;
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
        }

        /// <summary>
        /// Same scheme again, storing the handler in the helper's ExecuteComplete field.
        /// </summary>
        public override event ADODB.ConnectionEvents_ExecuteCompleteEventHandler ExecuteComplete
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (null == this.m_ConnectionEventsCP)
                    {
                        InitConnectionEvents();
                    }

                    ConnectionEvents_SinkHelper SinkHelper = new ConnectionEvents_SinkHelper();
                    Int32 Cookie;
                    this.m_ConnectionEventsCP.Advise(SinkHelper, out Cookie);
                    SinkHelper.m_dwCookie = Cookie;
                    SinkHelper.m_ExecuteCompleteDelegate = value;

                    m_aConnectionEventsHelpers.Add(SinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    Int32 nItems = (m_aConnectionEventsHelpers == null) ? 0 : m_aConnectionEventsHelpers.Count;
                    Int32 i = 0;
                    for (i = 0; i < nItems; i++)
                    {
                        ConnectionEvents_SinkHelper SinkHelper = (ConnectionEvents_SinkHelper)m_aConnectionEventsHelpers[i];
                        // Duplicate example: adding handler H twice gives the list [h1, h2]. The
                        // first remove matches h1 at index 0 and unadvises only its cookie,
                        // leaving [h2], so H still runs once per event until a second remove.
                        if ((SinkHelper.m_ExecuteCompleteDelegate != null) && (SinkHelper.m_ExecuteCompleteDelegate.Equals(value) == true))
                        {
                            m_aConnectionEventsHelpers.RemoveAt(i);
                            // Unadvise uses the cookie saved at add time; each helper has its own,
                            // so unadvising one leaves the others advised.
                            this.m_ConnectionEventsCP.Unadvise(SinkHelper.m_dwCookie);
                            if (nItems == 1)
                            {
                                this.m_ConnectionEventsCP = null;
                                m_aConnectionEventsHelpers = null;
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
        }

        /// <summary>
        /// Same scheme, storing the handler in the helper's WillExecute field. The handler gets
        /// source, cursor type, lock type and options by ref.
        /// </summary>
        public override event ADODB.ConnectionEvents_WillExecuteEventHandler WillExecute
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (null == this.m_ConnectionEventsCP)
                    {
                        // The lookup runs inside the lock, so two threads adding their first
                        // handlers at once cannot both initialize and overwrite each other's list.
                        InitConnectionEvents();
                    }

                    ConnectionEvents_SinkHelper SinkHelper = new ConnectionEvents_SinkHelper();
                    Int32 Cookie;
                    this.m_ConnectionEventsCP.Advise(SinkHelper, out Cookie);
                    SinkHelper.m_dwCookie = Cookie;
                    SinkHelper.m_WillExecuteDelegate = value;

                    m_aConnectionEventsHelpers.Add(SinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    Int32 nItems = (m_aConnectionEventsHelpers == null) ? 0 : m_aConnectionEventsHelpers.Count;
                    Int32 i = 0;
                    for (i = 0; i < nItems; i++)
                    {
                        ConnectionEvents_SinkHelper SinkHelper = (ConnectionEvents_SinkHelper)m_aConnectionEventsHelpers[i];
                        if ((SinkHelper.m_WillExecuteDelegate != null) && (SinkHelper.m_WillExecuteDelegate.Equals(value) == true))
                        {
                            m_aConnectionEventsHelpers.RemoveAt(i);
                            this.m_ConnectionEventsCP.Unadvise(SinkHelper.m_dwCookie);
                            // When the lock is taken and the list is empty here, both fields go
                            // null at once, so the next add never finds one set without the other.
                            if (nItems == 1)
                            {
                                this.m_ConnectionEventsCP = null;
                                m_aConnectionEventsHelpers = null;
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
        }

        /// <summary>
        /// Same scheme, storing the handler in the helper's RollbackTransComplete field.
        /// </summary>
        public override event ADODB.ConnectionEvents_RollbackTransCompleteEventHandler RollbackTransComplete
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (null == this.m_ConnectionEventsCP)
                    {
                        InitConnectionEvents();
                    }

                    ConnectionEvents_SinkHelper SinkHelper = new ConnectionEvents_SinkHelper();
                    Int32 Cookie;
                    this.m_ConnectionEventsCP.Advise(SinkHelper, out Cookie);
                    SinkHelper.m_dwCookie = Cookie;
                    SinkHelper.m_RollbackTransCompleteDelegate = value;

                    m_aConnectionEventsHelpers.Add(SinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    Int32 nItems = (m_aConnectionEventsHelpers == null) ? 0 : m_aConnectionEventsHelpers.Count;
                    Int32 i = 0;
                    for (i = 0; i < nItems; i++)
                    {
                        ConnectionEvents_SinkHelper SinkHelper = (ConnectionEvents_SinkHelper)m_aConnectionEventsHelpers[i];
                        if ((SinkHelper.m_RollbackTransCompleteDelegate != null) && (SinkHelper.m_RollbackTransCompleteDelegate.Equals(value) == true))
                        {
                            m_aConnectionEventsHelpers.RemoveAt(i);
                            // If no handler matched, this line is never reached and no COM call is
                            // made.
                            this.m_ConnectionEventsCP.Unadvise(SinkHelper.m_dwCookie);
                            if (nItems == 1)
                            {
                                this.m_ConnectionEventsCP = null;
                                m_aConnectionEventsHelpers = null;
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
        }

        /// <summary>
        /// Same scheme, storing the handler in the helper's CommitTransComplete field.
        /// </summary>
        public override event ADODB.ConnectionEvents_CommitTransCompleteEventHandler CommitTransComplete
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (null == this.m_ConnectionEventsCP)
                    {
                        InitConnectionEvents();
                    }

                    ConnectionEvents_SinkHelper SinkHelper = new ConnectionEvents_SinkHelper();
                    Int32 Cookie;
                    this.m_ConnectionEventsCP.Advise(SinkHelper, out Cookie);
                    SinkHelper.m_dwCookie = Cookie;
                    SinkHelper.m_CommitTransCompleteDelegate = value;

                    m_aConnectionEventsHelpers.Add(SinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    Int32 nItems = (m_aConnectionEventsHelpers == null) ? 0 : m_aConnectionEventsHelpers.Count;
                    Int32 i = 0;
                    for (i = 0; i < nItems; i++)
                    {
                        ConnectionEvents_SinkHelper SinkHelper = (ConnectionEvents_SinkHelper)m_aConnectionEventsHelpers[i];
                        // Comparison uses this event's field only, so the same method subscribed
                        // to RollbackTransComplete and to CommitTransComplete is removed
                        // separately for each.
                        if ((SinkHelper.m_CommitTransCompleteDelegate != null) && (SinkHelper.m_CommitTransCompleteDelegate.Equals(value) == true))
                        {
                            m_aConnectionEventsHelpers.RemoveAt(i);
                            this.m_ConnectionEventsCP.Unadvise(SinkHelper.m_dwCookie);
                            if (nItems == 1)
                            {
                                this.m_ConnectionEventsCP = null;
                                m_aConnectionEventsHelpers = null;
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
        }

        /// <summary>
        /// Same scheme, storing the handler in the helper's BeginTransComplete field.
        /// </summary>
        public override event ADODB.ConnectionEvents_BeginTransCompleteEventHandler BeginTransComplete
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (null == this.m_ConnectionEventsCP)
                    {
                        InitConnectionEvents();
                    }

                    ConnectionEvents_SinkHelper SinkHelper = new ConnectionEvents_SinkHelper();
                    Int32 Cookie;
                    this.m_ConnectionEventsCP.Advise(SinkHelper, out Cookie);
                    SinkHelper.m_dwCookie = Cookie;
                    SinkHelper.m_BeginTransCompleteDelegate = value;

                    m_aConnectionEventsHelpers.Add(SinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    Int32 nItems = (m_aConnectionEventsHelpers == null) ? 0 : m_aConnectionEventsHelpers.Count;
                    Int32 i = 0;
                    for (i = 0; i < nItems; i++)
                    {
                        ConnectionEvents_SinkHelper SinkHelper = (ConnectionEvents_SinkHelper)m_aConnectionEventsHelpers[i];
                        if ((SinkHelper.m_BeginTransCompleteDelegate != null) && (SinkHelper.m_BeginTransCompleteDelegate.Equals(value) == true))
                        {
                            m_aConnectionEventsHelpers.RemoveAt(i);
                            this.m_ConnectionEventsCP.Unadvise(SinkHelper.m_dwCookie);
                            if (nItems == 1)
                            {
                                this.m_ConnectionEventsCP = null;
                                // Clearing the list reference here also means a later remove with
                                // nothing subscribed gets a count of 0 instead of touching a list.
                                m_aConnectionEventsHelpers = null;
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
        }

        /// <summary>
        /// Same scheme, storing the handler in the helper's InfoMessage field. It is the last of
        /// the nine events that share the list and the connection point.
        /// </summary>
        public override event ADODB.ConnectionEvents_InfoMessageEventHandler InfoMessage
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (null == this.m_ConnectionEventsCP)
                    {
                        InitConnectionEvents();
                    }

                    ConnectionEvents_SinkHelper SinkHelper = new ConnectionEvents_SinkHelper();
                    Int32 Cookie;
                    this.m_ConnectionEventsCP.Advise(SinkHelper, out Cookie);
                    SinkHelper.m_dwCookie = Cookie;
                    SinkHelper.m_InfoMessageDelegate = value;

                    m_aConnectionEventsHelpers.Add(SinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    Int32 nItems = (m_aConnectionEventsHelpers == null) ? 0 : m_aConnectionEventsHelpers.Count;
                    Int32 i = 0;
                    for (i = 0; i < nItems; i++)
                    {
                        ConnectionEvents_SinkHelper SinkHelper = (ConnectionEvents_SinkHelper)m_aConnectionEventsHelpers[i];
                        if ((SinkHelper.m_InfoMessageDelegate != null) && (SinkHelper.m_InfoMessageDelegate.Equals(value) == true))
                        {
                            m_aConnectionEventsHelpers.RemoveAt(i);
                            this.m_ConnectionEventsCP.Unadvise(SinkHelper.m_dwCookie);
                            if (nItems == 1)
                            {
                                this.m_ConnectionEventsCP = null;
                                m_aConnectionEventsHelpers = null;
                            }
                            // Break ends the search once one helper has been unadvised; any other
                            // helpers stay subscribed.
                            break;
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// Leaves both event fields null; nothing is looked up until the first handler is added.
        /// </summary>
        public Connection() { }
        /// <summary>
        /// Calls the disposing overload, then SuppressFinalize so the garbage collector does not
        /// run a finalizer for this object afterwards.
        /// </summary>
        public virtual void Dispose() { Dispose(true); System.GC.SuppressFinalize(this); }
 }
#pragma warning restore 0108
 }
