/*
 * Declares the nine connection events as abstract members, so every concrete subclass must supply
 * the add and remove accessors for each one and decides where a handler is kept.
 */
namespace ADODB
{
  /// <summary>
  /// The base of Connection, whose events it overrides.
  /// </summary>
  public abstract class __Connection : _Connection
  {
    /// <summary>
    /// Abstract events hold no delegate here; += on a __Connection reference runs the subclass's
    /// accessor.
    /// </summary>
    public abstract event ConnectionEvents_DisconnectEventHandler Disconnect;
    public abstract event ConnectionEvents_ConnectCompleteEventHandler ConnectComplete;
    public abstract event ConnectionEvents_WillConnectEventHandler WillConnect;
    public abstract event ConnectionEvents_ExecuteCompleteEventHandler ExecuteComplete;
    public abstract event ConnectionEvents_WillExecuteEventHandler WillExecute;
    public abstract event ConnectionEvents_RollbackTransCompleteEventHandler RollbackTransComplete;
    public abstract event ConnectionEvents_CommitTransCompleteEventHandler CommitTransComplete;
    public abstract event ConnectionEvents_BeginTransCompleteEventHandler BeginTransComplete;
    public abstract event ConnectionEvents_InfoMessageEventHandler InfoMessage;
  }
}
