/*
 * Every delegate here returns void and takes an object sender plus one argument class from the
 * event classes. A handler therefore reports back only by writing fields of e, never through a
 * return value. Each delegate type pairs by name with exactly one argument class.
 */
namespace AxMCI {
    
    // Handler types of AxMMControl's events that carry data; the sender is the AxMMControl.
    
    public delegate void DmciEvents_OLEDragDropEventHandler(object sender, DmciEvents_OLEDragDropEvent e);
    
    /// <summary>
    /// Drag-over handlers receive the object whose state field the multicaster reads back.
    /// </summary>
    public delegate void DmciEvents_OLEDragOverEventHandler(object sender, DmciEvents_OLEDragOverEvent e);
    
    public delegate void DmciEvents_OLECompleteDragEventHandler(object sender, DmciEvents_OLECompleteDragEvent e);
    
    public delegate void DmciEvents_OLESetDataEventHandler(object sender, DmciEvents_OLESetDataEvent e);
    
    public delegate void DmciEvents_OLEGiveFeedbackEventHandler(object sender, DmciEvents_OLEGiveFeedbackEvent e);
    
    public delegate void DmciEvents_OLEStartDragEventHandler(object sender, DmciEvents_OLEStartDragEvent e);
    
    /// <summary>
    /// Completed handlers hand a result back only by setting e.errorcode.
    /// </summary>
    public delegate void DmciEvents_PrevCompletedEventHandler(object sender, DmciEvents_PrevCompletedEvent e);
    
    public delegate void DmciEvents_EjectCompletedEventHandler(object sender, DmciEvents_EjectCompletedEvent e);
    
    public delegate void DmciEvents_RecordCompletedEventHandler(object sender, DmciEvents_RecordCompletedEvent e);
    
    public delegate void DmciEvents_StopCompletedEventHandler(object sender, DmciEvents_StopCompletedEvent e);
    
    public delegate void DmciEvents_StepCompletedEventHandler(object sender, DmciEvents_StepCompletedEvent e);
    
    public delegate void DmciEvents_BackCompletedEventHandler(object sender, DmciEvents_BackCompletedEvent e);
    
    public delegate void DmciEvents_PauseCompletedEventHandler(object sender, DmciEvents_PauseCompletedEvent e);
    
    public delegate void DmciEvents_PlayCompletedEventHandler(object sender, DmciEvents_PlayCompletedEvent e);
    
    public delegate void DmciEvents_NextCompletedEventHandler(object sender, DmciEvents_NextCompletedEvent e);
    
    /// <summary>
    /// For Click handlers, setting e.cancel is the only way to hand a value back to the control.
    /// </summary>
    public delegate void DmciEvents_EjectClickEventHandler(object sender, DmciEvents_EjectClickEvent e);
    
    public delegate void DmciEvents_RecordClickEventHandler(object sender, DmciEvents_RecordClickEvent e);
    
    public delegate void DmciEvents_StopClickEventHandler(object sender, DmciEvents_StopClickEvent e);
    
    public delegate void DmciEvents_StepClickEventHandler(object sender, DmciEvents_StepClickEvent e);
    
    public delegate void DmciEvents_PauseClickEventHandler(object sender, DmciEvents_PauseClickEvent e);
    
    public delegate void DmciEvents_PlayClickEventHandler(object sender, DmciEvents_PlayClickEvent e);
    
    public delegate void DmciEvents_NextClickEventHandler(object sender, DmciEvents_NextClickEvent e);
    
    public delegate void DmciEvents_PrevClickEventHandler(object sender, DmciEvents_PrevClickEvent e);
    
    public delegate void DmciEvents_BackClickEventHandler(object sender, DmciEvents_BackClickEvent e);
    
    /// <summary>
    /// Done handlers get DmciEvents_DoneEvent, whose notifyCode is written back once the raise
    /// returns.
    /// </summary>
    public delegate void DmciEvents_DoneEventHandler(object sender, DmciEvents_DoneEvent e);
}
