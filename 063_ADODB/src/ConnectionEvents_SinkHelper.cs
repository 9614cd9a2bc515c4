/*
 * Receives COM callbacks for one connection-event subscription and passes them to a .NET delegate.
 * Connection's add accessors create one instance per handler, set the single delegate field for
 * that event and store the Advise cookie in m_dwCookie, which the remove accessors pass to
 * Unadvise. Each interface method calls its delegate with the same arguments and returns its
 * result, or returns 0 when that field is null. Parameters passed by ref reach the handler as the
 * same variables, so values it assigns go back to the caller.
 */
namespace ADODB
{
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class ConnectionEvents_SinkHelper : ADODB.ConnectionEvents
    {
        /// <summary>
        /// One field per event; public so Connection can set and compare them directly.
        /// Connection's add accessors set at most one of them per instance.
        /// </summary>
        public ADODB.ConnectionEvents_DisconnectEventHandler m_DisconnectDelegate;
        public ADODB.ConnectionEvents_ConnectCompleteEventHandler m_ConnectCompleteDelegate;
        public ADODB.ConnectionEvents_WillConnectEventHandler m_WillConnectDelegate;
        public ADODB.ConnectionEvents_ExecuteCompleteEventHandler m_ExecuteCompleteDelegate;
        public ADODB.ConnectionEvents_WillExecuteEventHandler m_WillExecuteDelegate;
        public ADODB.ConnectionEvents_RollbackTransCompleteEventHandler m_RollbackTransCompleteDelegate;
        public ADODB.ConnectionEvents_CommitTransCompleteEventHandler m_CommitTransCompleteDelegate;
        public ADODB.ConnectionEvents_BeginTransCompleteEventHandler m_BeginTransCompleteDelegate;
        public ADODB.ConnectionEvents_InfoMessageEventHandler m_InfoMessageDelegate;
        /// <summary>
        /// Cookie returned by the connection point's Advise; 0 until Connection copies it in after
        /// advising, and later used to unadvise this helper.
        /// </summary>
        public int m_dwCookie;

        public int Disconnect(ref ADODB.EventStatusEnum adStatus, ADODB._Connection pConnection)
        {
            if (m_DisconnectDelegate != null)
            {
                // The handler's int return value is passed back unchanged as the callback result.
                return this.m_DisconnectDelegate(ref adStatus, pConnection);
            }
            else
            {
                // 0 is the result whenever this helper holds no handler for the event, which is
                // the case for every event except the one it was created for.
                return 0;
            }
        }
        public int ConnectComplete(ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB._Connection pConnection)
        {
            if (m_ConnectCompleteDelegate != null)
            {
                return this.m_ConnectCompleteDelegate(pError, ref adStatus, pConnection);
            }
            else
            {
                return 0;
            }
        }

        /// <summary>
        /// ConnectionString, UserID, Password and Options are passed by ref, so a handler may
        /// replace them and the caller sees the new values after the callback.
        /// </summary>
        public int WillConnect(ref string ConnectionString, ref string UserID, ref string Password, ref int Options, ref ADODB.EventStatusEnum adStatus, ADODB._Connection pConnection)
        {
            if (m_WillConnectDelegate != null)
            {
                return this.m_WillConnectDelegate(ref ConnectionString, ref UserID, ref Password, ref Options, ref adStatus, pConnection);
            }
            else
            {
                return 0;
            }
        }

        public int ExecuteComplete(int RecordsAffected, ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB._Command pCommand, ADODB._Recordset pRecordset, ADODB._Connection pConnection)
        {
            if (m_ExecuteCompleteDelegate != null)
            {
                return this.m_ExecuteCompleteDelegate(RecordsAffected, pError, ref adStatus, pCommand, pRecordset, pConnection);
            }
            else
            {
                return 0;
            }
        }
        /// <summary>
        /// Source, CursorType, LockType and Options are by ref as well, so a handler can change
        /// them before execution goes on.
        /// </summary>
        public int WillExecute(ref string Source, ref ADODB.CursorTypeEnum CursorType, ref ADODB.LockTypeEnum LockType, ref int Options, ref ADODB.EventStatusEnum adStatus, ADODB._Command pCommand, ADODB._Recordset pRecordset, ADODB._Connection pConnection)
        {
            if (m_WillExecuteDelegate != null)
            {
                return this.m_WillExecuteDelegate(ref Source, ref CursorType, ref LockType, ref Options, ref adStatus, pCommand, pRecordset, pConnection);
            }
            else
            {
                return 0;
            }
        }
        public int RollbackTransComplete(ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB._Connection pConnection)
        {
            if (m_RollbackTransCompleteDelegate != null)
            {
                return this.m_RollbackTransCompleteDelegate(pError, ref adStatus, pConnection);
            }
            else
            {
                return 0;
            }
        }
        public int CommitTransComplete(ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB._Connection pConnection)
        {
            if (m_CommitTransCompleteDelegate != null)
            {
                return this.m_CommitTransCompleteDelegate(pError, ref adStatus, pConnection);
            }
            else
            {
                return 0;
            }

        }
        public int BeginTransComplete(int TransactionLevel, ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB._Connection pConnection)
        {
            if (m_BeginTransCompleteDelegate != null)
            {
                return this.m_BeginTransCompleteDelegate(TransactionLevel, pError, ref adStatus, pConnection);
            }
            else
            {
                return 0;
            }
        }
        public int InfoMessage(ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB._Connection pConnection)
        {
            if (m_InfoMessageDelegate != null)
            {
                return this.m_InfoMessageDelegate(pError, ref adStatus, pConnection);
            }
            else
            {
                return 0;
            }
        }
        /// <summary>
        /// Internal, so only code in this assembly, such as Connection's add accessors, creates
        /// helpers. It sets the cookie to 0 and every delegate to null explicitly; these are also
        /// the default values the runtime gives fields.
        /// </summary>
        internal ConnectionEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_DisconnectDelegate = null;
            this.m_ConnectCompleteDelegate = null;
            this.m_WillConnectDelegate = null;
            this.m_ExecuteCompleteDelegate = null;
            this.m_WillExecuteDelegate = null;
            this.m_RollbackTransCompleteDelegate = null;
            this.m_CommitTransCompleteDelegate = null;
            this.m_BeginTransCompleteDelegate = null;
            this.m_InfoMessageDelegate = null;
        }
    }
}
