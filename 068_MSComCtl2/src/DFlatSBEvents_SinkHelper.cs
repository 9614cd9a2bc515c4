/*
 * Receives FlatScrollBar events from a COM connection point and forwards each to a delegate;
 * FlatScrollBar creates one helper per subscription, filling only one delegate and the advise
 * cookie.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class DFlatSBEvents_SinkHelper : DFlatSBEvents
    {
        public DFlatSBEvents_ScrollEventHandler m_ScrollDelegate;
        public DFlatSBEvents_ChangeEventHandler m_ChangeDelegate;
        /// <summary>
        /// Cookie from Advise; Unadvise needs it to disconnect this helper.
        /// </summary>
        public int m_dwCookie;

        public void Scroll()
        {
            if (m_ScrollDelegate != null)
            {
                m_ScrollDelegate();
            }
        }

        public void Change()
        {
            if (m_ChangeDelegate != null)
            {
                m_ChangeDelegate();
            }
        }

        internal DFlatSBEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ScrollDelegate = null;
            this.m_ChangeDelegate = null;
        }
    }
}
