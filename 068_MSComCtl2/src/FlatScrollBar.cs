/*
 * Turns the scroll bar's COM connection-point events into .NET events. Each add creates a sink
 * helper, advises it on the connection point and keeps it in a list shared by Scroll and Change;
 * each remove finds the first helper holding an equal delegate, unadvises it by its cookie and
 * drops it. The connection point is looked up lazily on the first subscription and released when
 * the last one goes, so a later add looks it up again. All subscription changes run under a lock
 * on the instance.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Threading;

namespace MSComCtl2
{
    [Guid("fe38753a-44a3-11d1-b5b7-0000c09000c4"), ClassInterface(ClassInterfaceType.None)]
    public partial class FlatScrollBar : __FlatScrollBar, DFlatSBEvents_Event
    {
        /// <summary>
        /// Live sink helpers for both events, one per subscription; null before the first add and
        /// after the last remove.
        /// </summary>
        private ArrayList m_aDFlatSBEventsHelpers;
        private UCOMIConnectionPoint m_DFlatSBEventsCP;

        private void InitDFlatSBEvents()
        {
            UCOMIConnectionPointContainer container = (UCOMIConnectionPointContainer)this;
            UCOMIConnectionPoint ppCP = null;
            // The events interface id, given as GUID bytes, selects which connection point the
            // control returns.
            Guid eventsIid = new Guid(new byte[] { 0x39, 0x75, 0x38, 0xfe, 0xa3, 0x44, 0xd1, 0x11, 0xb5, 0xb7, 0, 0, 0xc0, 0x90, 0, 0xc4 });
            container.FindConnectionPoint(ref eventsIid, out ppCP);
            this.m_DFlatSBEventsCP = ppCP;
            this.m_aDFlatSBEventsHelpers = new ArrayList();
        }

        public virtual event DFlatSBEvents_ScrollEventHandler Scroll
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_DFlatSBEventsCP == null)
                    {
                        this.InitDFlatSBEvents();
                    }
                    DFlatSBEvents_SinkHelper helper = new DFlatSBEvents_SinkHelper();
                    int pdwCookie = 0;
                    // Each subscription gets its own helper and cookie, so adding the same
                    // delegate twice advises twice and it is called twice per event.
                    this.m_DFlatSBEventsCP.Advise(helper, out pdwCookie);
                    helper.m_dwCookie = pdwCookie;
                    helper.m_ScrollDelegate = value;
                    this.m_aDFlatSBEventsHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    // A null list means nothing is subscribed, so count is 0 and removal does
                    // nothing; a delegate that was never added also leaves everything unchanged.
                    int count = (this.m_aDFlatSBEventsHelpers == null) ? 0 : this.m_aDFlatSBEventsHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        DFlatSBEvents_SinkHelper helper = (DFlatSBEvents_SinkHelper)this.m_aDFlatSBEventsHelpers[i];
                        if ((helper.m_ScrollDelegate != null) && helper.m_ScrollDelegate.Equals(value))
                        {
                            this.m_aDFlatSBEventsHelpers.RemoveAt(i);
                            this.m_DFlatSBEventsCP.Unadvise(helper.m_dwCookie);
                            // count is the size before removal, so this runs when the last helper
                            // goes. Example: adding Scroll A and Change B gives two helpers;
                            // removing A sees 2 and keeps the point, removing B sees 1 and nulls
                            // both fields.
                            if (count <= 1)
                            {
                                this.m_DFlatSBEventsCP = null;
                                this.m_aDFlatSBEventsHelpers = null;
                            }
                            // Stops after the first match so one remove undoes one add.
                            break;
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        public virtual event DFlatSBEvents_ChangeEventHandler Change
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_DFlatSBEventsCP == null)
                    {
                        this.InitDFlatSBEvents();
                    }
                    DFlatSBEvents_SinkHelper helper = new DFlatSBEvents_SinkHelper();
                    int pdwCookie = 0;
                    this.m_DFlatSBEventsCP.Advise(helper, out pdwCookie);
                    helper.m_dwCookie = pdwCookie;
                    helper.m_ChangeDelegate = value;
                    this.m_aDFlatSBEventsHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    int count = (this.m_aDFlatSBEventsHelpers == null) ? 0 : this.m_aDFlatSBEventsHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        DFlatSBEvents_SinkHelper helper = (DFlatSBEvents_SinkHelper)this.m_aDFlatSBEventsHelpers[i];
                        if ((helper.m_ChangeDelegate != null) && helper.m_ChangeDelegate.Equals(value))
                        {
                            this.m_aDFlatSBEventsHelpers.RemoveAt(i);
                            this.m_DFlatSBEventsCP.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                this.m_DFlatSBEventsCP = null;
                                this.m_aDFlatSBEventsHelpers = null;
                            }
                            break;
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Runs the finalizer through reflection, then suppresses the GC's own finalizer call for
        /// this object.
        /// </summary>
        public virtual void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
