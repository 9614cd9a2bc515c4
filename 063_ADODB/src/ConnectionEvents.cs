/*
 * Declares two member-less interfaces and nine connection event delegates. Every delegate returns
 * int, takes adStatus by ref so a handler can assign a new status, and ends with the affected
 * _Connection. The completion and info-message delegates also carry an Error. The two Will
 * delegates instead pass the pending request's values by ref.
 */
namespace ADODB
{
  /// <summary>
  /// The event sink interface that ConnectionEvents_SinkHelper is advised as.
  /// </summary>
  public interface ConnectionEvents
  {
  }

  /// <summary>
  /// The events of a Connection.
  /// </summary>
  public interface ConnectionEvents_Event
  {
  }

  public delegate int ConnectionEvents_DisconnectEventHandler(ref EventStatusEnum adStatus, _Connection pConnection);
  public delegate int ConnectionEvents_ConnectCompleteEventHandler(Error pError, ref EventStatusEnum adStatus, _Connection pConnection);
  /// <summary>
  /// The connection string, user, password and options are all by ref, so a handler can assign new
  /// values to any of them.
  /// </summary>
  public delegate int ConnectionEvents_WillConnectEventHandler(ref string ConnectionString, ref string UserID, ref string Password, ref int Options, ref EventStatusEnum adStatus, _Connection pConnection);
  public delegate int ConnectionEvents_ExecuteCompleteEventHandler(int RecordsAffected, Error pError, ref EventStatusEnum adStatus, _Command pCommand, _Recordset pRecordset, _Connection pConnection);
  /// <summary>
  /// Source, cursor type, lock type and options are by ref; the command and recordset are passed by
  /// value.
  /// </summary>
  public delegate int ConnectionEvents_WillExecuteEventHandler(ref string Source, ref CursorTypeEnum CursorType, ref LockTypeEnum LockType, ref int Options, ref EventStatusEnum adStatus, _Command pCommand, _Recordset pRecordset, _Connection pConnection);
  public delegate int ConnectionEvents_RollbackTransCompleteEventHandler(Error pError, ref EventStatusEnum adStatus, _Connection pConnection);
  public delegate int ConnectionEvents_CommitTransCompleteEventHandler(Error pError, ref EventStatusEnum adStatus, _Connection pConnection);
  public delegate int ConnectionEvents_BeginTransCompleteEventHandler(int TransactionLevel, Error pError, ref EventStatusEnum adStatus, _Connection pConnection);
  public delegate int ConnectionEvents_InfoMessageEventHandler(Error pError, ref EventStatusEnum adStatus, _Connection pConnection);
}
