/*
 * Declares one delegate type per DmciEvents callback, 44 in all, each copying the callback's
 * parameter list and attributes. This lets DmciEvents_SinkHelper forward its ref arguments
 * straight into the handler, so the handler's writes land in the same variables the control gets
 * back. Every type is ComVisible(false), so COM never sees them. Changing a parameter here means
 * changing the interface method, the event and the sink method to match, or the sink will no
 * longer compile.
 */
namespace MCI
{
    using System;
    using System.Runtime.InteropServices;
    
    // One handler type per event of DmciEvents, with the same parameters: by-reference arguments
    // let a handler hand values (such as Cancel) back to the control.
    
    [ComVisible(false)]
    public delegate void DmciEvents_OLEDragDropEventHandler([In, Out] ref IVBDataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
    
    /// <summary>
    /// OLEDragOver's handler gets the six drop arguments plus State, all seven by reference.
    /// </summary>
    [ComVisible(false)]
    public delegate void DmciEvents_OLEDragOverEventHandler([In, Out] ref IVBDataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y, [In, Out] ref short State);
    
    /// <summary>
    /// OLECompleteDrag's handler receives only Effect, an int it may change.
    /// </summary>
    [ComVisible(false)]
    public delegate void DmciEvents_OLECompleteDragEventHandler([In, Out] ref int Effect);
    
    /// <summary>
    /// Because the parameter is ref, a handler may replace the Data reference itself, not only
    /// change what it points to.
    /// </summary>
    [ComVisible(false)]
    public delegate void DmciEvents_OLESetDataEventHandler([In, Out] ref IVBDataObject Data, [In, Out] ref short DataFormat);
    
    /// <summary>
    /// DefaultCursors is a bool passed by reference, the only bool among these handlers.
    /// </summary>
    [ComVisible(false)]
    public delegate void DmciEvents_OLEGiveFeedbackEventHandler([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);
    
    /// <summary>
    /// AllowedEffects is an int, like Effect elsewhere, and its values belong to the control.
    /// </summary>
    [ComVisible(false)]
    public delegate void DmciEvents_OLEStartDragEventHandler([In, Out] ref IVBDataObject Data, [In, Out] ref int AllowedEffects);
    
    /// <summary>
    /// The nine Completed handlers share one shape, a ref int Errorcode, but each is its own type,
    /// so one method can serve all nine only through separate delegate instances.
    /// </summary>
    [ComVisible(false)]
    public delegate void DmciEvents_PrevCompletedEventHandler([In, Out] ref int Errorcode);
    
    [ComVisible(false)]
    public delegate void DmciEvents_EjectCompletedEventHandler([In, Out] ref int Errorcode);
    
    [ComVisible(false)]
    public delegate void DmciEvents_RecordCompletedEventHandler([In, Out] ref int Errorcode);
    
    [ComVisible(false)]
    public delegate void DmciEvents_StopCompletedEventHandler([In, Out] ref int Errorcode);
    
    [ComVisible(false)]
    public delegate void DmciEvents_StepCompletedEventHandler([In, Out] ref int Errorcode);
    
    [ComVisible(false)]
    public delegate void DmciEvents_BackCompletedEventHandler([In, Out] ref int Errorcode);
    
    [ComVisible(false)]
    public delegate void DmciEvents_PauseCompletedEventHandler([In, Out] ref int Errorcode);
    
    [ComVisible(false)]
    public delegate void DmciEvents_PlayCompletedEventHandler([In, Out] ref int Errorcode);
    
    [ComVisible(false)]
    public delegate void DmciEvents_NextCompletedEventHandler([In, Out] ref int Errorcode);
    
    /// <summary>
    /// StatusUpdate's handler has no parameters, and the eighteen focus handlers below share that
    /// empty shape.
    /// </summary>
    [ComVisible(false)]
    public delegate void DmciEvents_StatusUpdateEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_EjectLostFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_EjectGotFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_RecordLostFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_RecordGotFocusEventHandler();
    
    /// <summary>
    /// Stop's GotFocus type comes before its LostFocus type, following the order in DmciEvents.
    /// </summary>
    [ComVisible(false)]
    public delegate void DmciEvents_StopGotFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_StopLostFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_StepLostFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_StepGotFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_BackLostFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_BackGotFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_PauseLostFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_PauseGotFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_PlayLostFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_PlayGotFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_NextLostFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_NextGotFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_PrevLostFocusEventHandler();
    
    [ComVisible(false)]
    public delegate void DmciEvents_PrevGotFocusEventHandler();
    
    /// <summary>
    /// Each of the nine Click handlers gets a ref short Cancel; as with Errorcode, only the
    /// delegate type tells the buttons apart.
    /// </summary>
    [ComVisible(false)]
    public delegate void DmciEvents_EjectClickEventHandler([In, Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DmciEvents_RecordClickEventHandler([In, Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DmciEvents_StopClickEventHandler([In, Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DmciEvents_StepClickEventHandler([In, Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DmciEvents_PauseClickEventHandler([In, Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DmciEvents_PlayClickEventHandler([In, Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DmciEvents_NextClickEventHandler([In, Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DmciEvents_PrevClickEventHandler([In, Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DmciEvents_BackClickEventHandler([In, Out] ref short Cancel);
    
    /// <summary>
    /// Done's handler gets NotifyCode by reference, and whatever value it leaves there goes back
    /// when the call returns.
    /// </summary>
    [ComVisible(false)]
    public delegate void DmciEvents_DoneEventHandler([In, Out] ref short NotifyCode);
}
