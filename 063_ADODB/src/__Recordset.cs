/*
 * Declares eleven recordset events only as abstract pairs of add_ and remove_ methods, not as C#
 * events, so a caller holding a __Recordset reference cannot use += or -= and has to call the
 * methods directly. Each pair takes one delegate type, and the subclass decides how a handler it
 * receives is stored and how remove_ finds it again.
 */
namespace ADODB
{
  /// <summary>
  /// The base of Recordset, whose event add and remove methods it overrides.
  /// </summary>
  public abstract class __Recordset : _Recordset
  {
    /// <summary>
    /// To detach a handler, pass remove_FetchComplete the delegate given to add_FetchComplete; how
    /// the two are matched is up to the subclass.
    /// </summary>
    public abstract void add_FetchComplete(RecordsetEvents_FetchCompleteEventHandler value);
    public abstract void remove_FetchComplete(RecordsetEvents_FetchCompleteEventHandler value);
    public abstract void add_FetchProgress(RecordsetEvents_FetchProgressEventHandler value);
    public abstract void remove_FetchProgress(RecordsetEvents_FetchProgressEventHandler value);
    public abstract void add_EndOfRecordset(RecordsetEvents_EndOfRecordsetEventHandler value);
    public abstract void remove_EndOfRecordset(RecordsetEvents_EndOfRecordsetEventHandler value);
    public abstract void add_MoveComplete(RecordsetEvents_MoveCompleteEventHandler value);
    public abstract void remove_MoveComplete(RecordsetEvents_MoveCompleteEventHandler value);
    /// <summary>
    /// WillMove and MoveComplete are separate registrations: adding a handler to one does not
    /// attach anything to the other, so each event needs its own add_ call.
    /// </summary>
    public abstract void add_WillMove(RecordsetEvents_WillMoveEventHandler value);
    public abstract void remove_WillMove(RecordsetEvents_WillMoveEventHandler value);
    public abstract void add_RecordsetChangeComplete(RecordsetEvents_RecordsetChangeCompleteEventHandler value);
    public abstract void remove_RecordsetChangeComplete(RecordsetEvents_RecordsetChangeCompleteEventHandler value);
    public abstract void add_WillChangeRecordset(RecordsetEvents_WillChangeRecordsetEventHandler value);
    public abstract void remove_WillChangeRecordset(RecordsetEvents_WillChangeRecordsetEventHandler value);
    public abstract void add_RecordChangeComplete(RecordsetEvents_RecordChangeCompleteEventHandler value);
    public abstract void remove_RecordChangeComplete(RecordsetEvents_RecordChangeCompleteEventHandler value);
    public abstract void add_WillChangeRecord(RecordsetEvents_WillChangeRecordEventHandler value);
    public abstract void remove_WillChangeRecord(RecordsetEvents_WillChangeRecordEventHandler value);
    public abstract void add_FieldChangeComplete(RecordsetEvents_FieldChangeCompleteEventHandler value);
    public abstract void remove_FieldChangeComplete(RecordsetEvents_FieldChangeCompleteEventHandler value);
    /// <summary>
    /// The last pair; with FetchComplete there are eleven pairs, all abstract, so a concrete
    /// subclass must override all twenty-two methods.
    /// </summary>
    public abstract void add_WillChangeField(RecordsetEvents_WillChangeFieldEventHandler value);
    public abstract void remove_WillChangeField(RecordsetEvents_WillChangeFieldEventHandler value);
  }
}
