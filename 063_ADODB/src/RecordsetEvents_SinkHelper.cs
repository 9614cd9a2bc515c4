/*
 * Passes each of its eleven recordset-event callbacks to a matching .NET delegate, one public
 * field per event. Each method calls its delegate with the arguments unchanged and returns the
 * delegate's int result; when that field is null it returns 0 and does nothing else. Ref
 * parameters such as adStatus and fMoreData are handed to the handler as the same variables, so
 * any value it stores is seen by the caller. m_dwCookie holds an int that is 0 after construction;
 * no method here reads it. The constructor is internal, so instances are created only within this
 * assembly.
 */
namespace ADODB
{
    using System;

    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class RecordsetEvents_SinkHelper : ADODB.RecordsetEvents
    {
        /// <summary>
        /// Fields are public and independent: any number of them may be set on one instance, and
        /// each one left null turns its callback into a call that returns 0.
        /// </summary>
        public ADODB.RecordsetEvents_FetchCompleteEventHandler m_FetchCompleteDelegate;
        public ADODB.RecordsetEvents_FetchProgressEventHandler m_FetchProgressDelegate;
        public ADODB.RecordsetEvents_EndOfRecordsetEventHandler m_EndOfRecordsetDelegate;
        public ADODB.RecordsetEvents_MoveCompleteEventHandler m_MoveCompleteDelegate;
        public ADODB.RecordsetEvents_WillMoveEventHandler m_WillMoveDelegate;
        public ADODB.RecordsetEvents_RecordsetChangeCompleteEventHandler m_RecordsetChangeCompleteDelegate;
        public ADODB.RecordsetEvents_WillChangeRecordsetEventHandler m_WillChangeRecordsetDelegate;
        public ADODB.RecordsetEvents_RecordChangeCompleteEventHandler m_RecordChangeCompleteDelegate;
        public ADODB.RecordsetEvents_WillChangeRecordEventHandler m_WillChangeRecordDelegate;
        public ADODB.RecordsetEvents_FieldChangeCompleteEventHandler m_FieldChangeCompleteDelegate;
        public ADODB.RecordsetEvents_WillChangeFieldEventHandler m_WillChangeFieldDelegate;
        /// <summary>
        /// Written only by the constructor in this class; anything else that uses it sets it from
        /// outside.
        /// </summary>
        public int m_dwCookie;


        public int FetchComplete(ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB._Recordset pRecordset)
        {
            if (m_FetchCompleteDelegate != null)
            {
                // The delegate's result is returned as is; this class adds no handling of its own.
                return this.m_FetchCompleteDelegate(pError, ref adStatus, pRecordset);
            }
            else
            {
                return 0;
            }
        }
        public int FetchProgress(int Progress, int MaxProgress, ref ADODB.EventStatusEnum adStatus, ADODB._Recordset pRecordset)
        {
            if (m_FetchProgressDelegate != null)
            {
                // Progress and MaxProgress are forwarded as given; nothing here checks one against
                // the other.
                return this.m_FetchProgressDelegate(Progress, MaxProgress, ref adStatus, pRecordset);
            }
            else
            {
                return 0;
            }

        }
        public int EndOfRecordset(ref bool fMoreData, ref ADODB.EventStatusEnum adStatus, ADODB._Recordset pRecordset)
        {
            if (m_EndOfRecordsetDelegate != null)
            {
                // fMoreData is by ref, so a handler can set it and the caller reads the new value
                // after this returns. With no handler it stays as passed in.
                return this.m_EndOfRecordsetDelegate(ref fMoreData, ref adStatus, pRecordset);
            }
            else
            {
                return 0;
            }
        }
        public int MoveComplete(ADODB.EventReasonEnum adReason, ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB._Recordset pRecordset)
        {
            if (m_MoveCompleteDelegate != null)
            {
                // adReason and pError go to the handler untouched, together with the recordset
                // that raised the event.
                return this.m_MoveCompleteDelegate(adReason, pError, ref adStatus, pRecordset);
            }
            else
            {
                return 0;
            }
        }
        public int WillMove(ADODB.EventReasonEnum adReason, ref ADODB.EventStatusEnum adStatus, ADODB._Recordset pRecordset)
        {
            if (m_WillMoveDelegate != null)
            {
                return this.m_WillMoveDelegate(adReason, ref adStatus, pRecordset);
            }
            else
            {
                return 0;
            }

        }
        public int RecordsetChangeComplete(ADODB.EventReasonEnum adReason, ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB._Recordset pRecordset)
        {
            if (m_RecordsetChangeCompleteDelegate != null)
            {
                // The same forwarding rule holds: the handler's result, or 0 when no handler is
                // set.
                return this.m_RecordsetChangeCompleteDelegate(adReason, pError, ref adStatus, pRecordset);
            }
            else
            {
                return 0;
            }

        }
        public int WillChangeRecordset(ADODB.EventReasonEnum adReason, ref ADODB.EventStatusEnum adStatus, ADODB._Recordset pRecordset)
        {
            if (m_WillChangeRecordsetDelegate != null)
            {
                return this.m_WillChangeRecordsetDelegate(adReason, ref adStatus, pRecordset);
            }
            else
            {
                return 0;
            }
        }
        public int RecordChangeComplete(ADODB.EventReasonEnum adReason, int cRecords, ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB._Recordset pRecordset)
        {
            if (m_RecordChangeCompleteDelegate != null)
            {
                // cRecords is passed along unchanged, with no check against the recordset.
                return this.m_RecordChangeCompleteDelegate(adReason, cRecords, pError, ref adStatus, pRecordset);
            }
            else
            {
                return 0;
            }
        }
        public int WillChangeRecord(ADODB.EventReasonEnum adReason, int cRecords, ref ADODB.EventStatusEnum adStatus, ADODB._Recordset pRecordset)
        {
            if (m_WillChangeRecordDelegate != null)
            {
                return this.m_WillChangeRecordDelegate(adReason, cRecords, ref adStatus, pRecordset);
            }
            else
            {
                return 0;
            }
        }
        public int FieldChangeComplete(int cFields, object Fields, ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB._Recordset pRecordset)
        {
            if (m_FieldChangeCompleteDelegate != null)
            {
                // Fields is passed on as an untyped object together with its count cFields; the
                // helper neither inspects nor converts it.
                return this.m_FieldChangeCompleteDelegate(cFields, Fields, pError, ref adStatus, pRecordset);
            }
            else
            {
                return 0;
            }
        }
        public int WillChangeField(int cFields, object Fields, ref ADODB.EventStatusEnum adStatus, ADODB._Recordset pRecordset)
        {
            if (m_WillChangeFieldDelegate != null)
            {
                // Before-change notification: a handler that changes adStatus passes that value
                // back through the ref parameter.
                return this.m_WillChangeFieldDelegate(cFields, Fields, ref adStatus, pRecordset);
            }
            else
            {
                return 0;
            }
        }
        /// <summary>
        /// Sets the cookie to 0 and all eleven delegates to null, which leaves every callback
        /// returning 0 until a field is assigned.
        /// </summary>
        internal RecordsetEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_FetchCompleteDelegate = null;
            this.m_FetchProgressDelegate = null;
            this.m_EndOfRecordsetDelegate = null;
            this.m_MoveCompleteDelegate = null;
            this.m_WillMoveDelegate = null;
            this.m_RecordsetChangeCompleteDelegate = null;
            this.m_WillChangeRecordsetDelegate = null;
            this.m_RecordChangeCompleteDelegate = null;
            this.m_WillChangeRecordDelegate = null;
            this.m_FieldChangeCompleteDelegate = null;
            this.m_WillChangeFieldDelegate = null;
        }
    }
}
