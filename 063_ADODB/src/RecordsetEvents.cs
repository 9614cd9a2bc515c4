/*
 * Declares two member-less interfaces and eleven recordset event delegates. Every delegate returns
 * int, takes adStatus by ref so a handler can assign it, and ends with the affected _Recordset.
 * The move, recordset-change and record-change delegates carry an EventReasonEnum. Each Complete
 * delegate, fetch included, also carries an Error, while the Will delegates do not. The record
 * delegates add a record count, and the field delegates add a field count plus the fields.
 */
namespace ADODB
{
  /// <summary>
  /// The event sink interface that RecordsetEvents_SinkHelper is advised as.
  /// </summary>
  public interface RecordsetEvents
  {
  }

  /// <summary>
  /// The events of a Recordset.
  /// </summary>
  public interface RecordsetEvents_Event
  {
  }

  public delegate int RecordsetEvents_FetchCompleteEventHandler(Error pError, ref EventStatusEnum adStatus, _Recordset pRecordset);
  /// <summary>
  /// Progress and MaxProgress are by value; only adStatus can be changed by a handler.
  /// </summary>
  public delegate int RecordsetEvents_FetchProgressEventHandler(int Progress, int MaxProgress, ref EventStatusEnum adStatus, _Recordset pRecordset);
  /// <summary>
  /// fMoreData is by ref, so a handler can assign it alongside adStatus.
  /// </summary>
  public delegate int RecordsetEvents_EndOfRecordsetEventHandler(ref bool fMoreData, ref EventStatusEnum adStatus, _Recordset pRecordset);
  public delegate int RecordsetEvents_MoveCompleteEventHandler(EventReasonEnum adReason, Error pError, ref EventStatusEnum adStatus, _Recordset pRecordset);
  public delegate int RecordsetEvents_WillMoveEventHandler(EventReasonEnum adReason, ref EventStatusEnum adStatus, _Recordset pRecordset);
  public delegate int RecordsetEvents_RecordsetChangeCompleteEventHandler(EventReasonEnum adReason, Error pError, ref EventStatusEnum adStatus, _Recordset pRecordset);
  public delegate int RecordsetEvents_WillChangeRecordsetEventHandler(EventReasonEnum adReason, ref EventStatusEnum adStatus, _Recordset pRecordset);
  public delegate int RecordsetEvents_RecordChangeCompleteEventHandler(EventReasonEnum adReason, int cRecords, Error pError, ref EventStatusEnum adStatus, _Recordset pRecordset);
  public delegate int RecordsetEvents_WillChangeRecordEventHandler(EventReasonEnum adReason, int cRecords, ref EventStatusEnum adStatus, _Recordset pRecordset);
  /// <summary>
  /// Fields arrives typed as object, so a handler must cast it before use.
  /// </summary>
  public delegate int RecordsetEvents_FieldChangeCompleteEventHandler(int cFields, object Fields, Error pError, ref EventStatusEnum adStatus, _Recordset pRecordset);
  public delegate int RecordsetEvents_WillChangeFieldEventHandler(int cFields, object Fields, ref EventStatusEnum adStatus, _Recordset pRecordset);
}
