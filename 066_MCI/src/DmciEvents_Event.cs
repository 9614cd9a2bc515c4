/*
 * Gives each of the 44 DmciEvents callbacks a .NET event of the matching handler type, in the same
 * order as the dispatch interface. ComVisible(false) keeps this interface out of COM. The events
 * are raised in DmciEvents_SinkHelper, which calls the delegate of the one event it was made for.
 */
namespace MCI
{
    using System;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// The events of DmciEvents as .NET events, which MMControl provides: a handler added here is
    /// advised on the control's connection point through its own sink.
    /// </summary>
    [ComVisible(false)]
    public interface DmciEvents_Event {
        /// <summary>
        /// The six OLE events come first, and their handlers get every argument by reference, Data
        /// included.
        /// </summary>
        event DmciEvents_OLEDragDropEventHandler OLEDragDrop;
        event DmciEvents_OLEDragOverEventHandler OLEDragOver;
        event DmciEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event DmciEvents_OLESetDataEventHandler OLESetData;
        event DmciEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event DmciEvents_OLEStartDragEventHandler OLEStartDrag;
        /// <summary>
        /// Each of the nine Completed events reports a by-reference int Errorcode.
        /// </summary>
        event DmciEvents_PrevCompletedEventHandler PrevCompleted;
        event DmciEvents_EjectCompletedEventHandler EjectCompleted;
        event DmciEvents_RecordCompletedEventHandler RecordCompleted;
        event DmciEvents_StopCompletedEventHandler StopCompleted;
        event DmciEvents_StepCompletedEventHandler StepCompleted;
        event DmciEvents_BackCompletedEventHandler BackCompleted;
        event DmciEvents_PauseCompletedEventHandler PauseCompleted;
        event DmciEvents_PlayCompletedEventHandler PlayCompleted;
        event DmciEvents_NextCompletedEventHandler NextCompleted;
        /// <summary>
        /// StatusUpdate and all eighteen focus events that follow have handlers with no parameters.
        /// </summary>
        event DmciEvents_StatusUpdateEventHandler StatusUpdate;
        /// <summary>
        /// Focus events come as one LostFocus and one GotFocus per button, in the same mixed order
        /// as DmciEvents, with Stop's pair putting GotFocus first.
        /// </summary>
        event DmciEvents_EjectLostFocusEventHandler EjectLostFocus;
        event DmciEvents_EjectGotFocusEventHandler EjectGotFocus;
        event DmciEvents_RecordLostFocusEventHandler RecordLostFocus;
        event DmciEvents_RecordGotFocusEventHandler RecordGotFocus;
        event DmciEvents_StopGotFocusEventHandler StopGotFocus;
        event DmciEvents_StopLostFocusEventHandler StopLostFocus;
        event DmciEvents_StepLostFocusEventHandler StepLostFocus;
        event DmciEvents_StepGotFocusEventHandler StepGotFocus;
        event DmciEvents_BackLostFocusEventHandler BackLostFocus;
        event DmciEvents_BackGotFocusEventHandler BackGotFocus;
        event DmciEvents_PauseLostFocusEventHandler PauseLostFocus;
        event DmciEvents_PauseGotFocusEventHandler PauseGotFocus;
        event DmciEvents_PlayLostFocusEventHandler PlayLostFocus;
        event DmciEvents_PlayGotFocusEventHandler PlayGotFocus;
        event DmciEvents_NextLostFocusEventHandler NextLostFocus;
        event DmciEvents_NextGotFocusEventHandler NextGotFocus;
        event DmciEvents_PrevLostFocusEventHandler PrevLostFocus;
        event DmciEvents_PrevGotFocusEventHandler PrevGotFocus;
        /// <summary>
        /// Each of the nine Click events gives its handler a short Cancel that it can overwrite.
        /// </summary>
        event DmciEvents_EjectClickEventHandler EjectClick;
        event DmciEvents_RecordClickEventHandler RecordClick;
        event DmciEvents_StopClickEventHandler StopClick;
        event DmciEvents_StepClickEventHandler StepClick;
        event DmciEvents_PauseClickEventHandler PauseClick;
        event DmciEvents_PlayClickEventHandler PlayClick;
        event DmciEvents_NextClickEventHandler NextClick;
        event DmciEvents_PrevClickEventHandler PrevClick;
        event DmciEvents_BackClickEventHandler BackClick;
        /// <summary>
        /// Done comes last and is the only event with a NotifyCode argument.
        /// </summary>
        event DmciEvents_DoneEventHandler Done;
    }
}
