/*
 * Implements every event of DmciEvents_Event explicitly, each accessor handing its delegate
 * straight to the matching add_ or remove_ method that MMControl overrides from __MMControl.
 * Because the implementations are explicit, the events are visible only through a DmciEvents_Event
 * reference; code holding an MMControl calls add_ and remove_ directly, and both routes reach the
 * same methods. No accessor keeps state of its own, so whatever add_ and remove_ do with
 * duplicates, nulls or unknown handlers is what += and -= do here.
 */
namespace MCI
{
    /// <summary>
    /// Joins the events of DmciEvents_Event to MMControl's add_ and remove_ methods, so a handler
    /// added with += on the event interface goes through the same sinks.
    /// </summary>
    public partial class MMControl
    {
        /// <summary>
        /// The six OLE drag events come first; each passes value on unchanged, so remove_ sees
        /// exactly the delegate the caller hands to -=, and it is remove_ that decides whether that
        /// matches one added earlier.
        /// </summary>
        event DmciEvents_OLEDragDropEventHandler DmciEvents_Event.OLEDragDrop { add { this.add_OLEDragDrop(value); } remove { this.remove_OLEDragDrop(value); } }
        /// <summary>
        /// Like every accessor here, this one makes a single call and returns; an exception from
        /// add_ or remove_ reaches the += or -= that triggered it.
        /// </summary>
        event DmciEvents_OLEDragOverEventHandler DmciEvents_Event.OLEDragOver { add { this.add_OLEDragOver(value); } remove { this.remove_OLEDragOver(value); } }
        event DmciEvents_OLECompleteDragEventHandler DmciEvents_Event.OLECompleteDrag { add { this.add_OLECompleteDrag(value); } remove { this.remove_OLECompleteDrag(value); } }
        event DmciEvents_OLESetDataEventHandler DmciEvents_Event.OLESetData { add { this.add_OLESetData(value); } remove { this.remove_OLESetData(value); } }
        event DmciEvents_OLEGiveFeedbackEventHandler DmciEvents_Event.OLEGiveFeedback { add { this.add_OLEGiveFeedback(value); } remove { this.remove_OLEGiveFeedback(value); } }
        event DmciEvents_OLEStartDragEventHandler DmciEvents_Event.OLEStartDrag { add { this.add_OLEStartDrag(value); } remove { this.remove_OLEStartDrag(value); } }
        /// <summary>
        /// Nine completion events follow, one per button: Prev, Eject, Record, Stop, Step, Back,
        /// Pause, Play and Next, the same nine that Imci's Visible and Enabled properties cover.
        /// </summary>
        event DmciEvents_PrevCompletedEventHandler DmciEvents_Event.PrevCompleted { add { this.add_PrevCompleted(value); } remove { this.remove_PrevCompleted(value); } }
        /// <summary>
        /// Each event has its own delegate type, so one method can serve several events only if its
        /// signature fits each of those delegates.
        /// </summary>
        event DmciEvents_EjectCompletedEventHandler DmciEvents_Event.EjectCompleted { add { this.add_EjectCompleted(value); } remove { this.remove_EjectCompleted(value); } }
        event DmciEvents_RecordCompletedEventHandler DmciEvents_Event.RecordCompleted { add { this.add_RecordCompleted(value); } remove { this.remove_RecordCompleted(value); } }
        event DmciEvents_StopCompletedEventHandler DmciEvents_Event.StopCompleted { add { this.add_StopCompleted(value); } remove { this.remove_StopCompleted(value); } }
        event DmciEvents_StepCompletedEventHandler DmciEvents_Event.StepCompleted { add { this.add_StepCompleted(value); } remove { this.remove_StepCompleted(value); } }
        event DmciEvents_BackCompletedEventHandler DmciEvents_Event.BackCompleted { add { this.add_BackCompleted(value); } remove { this.remove_BackCompleted(value); } }
        event DmciEvents_PauseCompletedEventHandler DmciEvents_Event.PauseCompleted { add { this.add_PauseCompleted(value); } remove { this.remove_PauseCompleted(value); } }
        event DmciEvents_PlayCompletedEventHandler DmciEvents_Event.PlayCompleted { add { this.add_PlayCompleted(value); } remove { this.remove_PlayCompleted(value); } }
        event DmciEvents_NextCompletedEventHandler DmciEvents_Event.NextCompleted { add { this.add_NextCompleted(value); } remove { this.remove_NextCompleted(value); } }
        /// <summary>
        /// StatusUpdate and Done, at the end, are the two events tied to no button; both forward
        /// like the rest.
        /// </summary>
        event DmciEvents_StatusUpdateEventHandler DmciEvents_Event.StatusUpdate { add { this.add_StatusUpdate(value); } remove { this.remove_StatusUpdate(value); } }
        /// <summary>
        /// Eighteen focus events, a LostFocus and a GotFocus for each of the nine buttons; within a
        /// pair the order differs from button to button (Stop lists GotFocus first), which has no
        /// effect since each accessor stands alone.
        /// </summary>
        event DmciEvents_EjectLostFocusEventHandler DmciEvents_Event.EjectLostFocus { add { this.add_EjectLostFocus(value); } remove { this.remove_EjectLostFocus(value); } }
        event DmciEvents_EjectGotFocusEventHandler DmciEvents_Event.EjectGotFocus { add { this.add_EjectGotFocus(value); } remove { this.remove_EjectGotFocus(value); } }
        event DmciEvents_RecordLostFocusEventHandler DmciEvents_Event.RecordLostFocus { add { this.add_RecordLostFocus(value); } remove { this.remove_RecordLostFocus(value); } }
        event DmciEvents_RecordGotFocusEventHandler DmciEvents_Event.RecordGotFocus { add { this.add_RecordGotFocus(value); } remove { this.remove_RecordGotFocus(value); } }
        event DmciEvents_StopGotFocusEventHandler DmciEvents_Event.StopGotFocus { add { this.add_StopGotFocus(value); } remove { this.remove_StopGotFocus(value); } }
        event DmciEvents_StopLostFocusEventHandler DmciEvents_Event.StopLostFocus { add { this.add_StopLostFocus(value); } remove { this.remove_StopLostFocus(value); } }
        event DmciEvents_StepLostFocusEventHandler DmciEvents_Event.StepLostFocus { add { this.add_StepLostFocus(value); } remove { this.remove_StepLostFocus(value); } }
        event DmciEvents_StepGotFocusEventHandler DmciEvents_Event.StepGotFocus { add { this.add_StepGotFocus(value); } remove { this.remove_StepGotFocus(value); } }
        event DmciEvents_BackLostFocusEventHandler DmciEvents_Event.BackLostFocus { add { this.add_BackLostFocus(value); } remove { this.remove_BackLostFocus(value); } }
        event DmciEvents_BackGotFocusEventHandler DmciEvents_Event.BackGotFocus { add { this.add_BackGotFocus(value); } remove { this.remove_BackGotFocus(value); } }
        event DmciEvents_PauseLostFocusEventHandler DmciEvents_Event.PauseLostFocus { add { this.add_PauseLostFocus(value); } remove { this.remove_PauseLostFocus(value); } }
        event DmciEvents_PauseGotFocusEventHandler DmciEvents_Event.PauseGotFocus { add { this.add_PauseGotFocus(value); } remove { this.remove_PauseGotFocus(value); } }
        event DmciEvents_PlayLostFocusEventHandler DmciEvents_Event.PlayLostFocus { add { this.add_PlayLostFocus(value); } remove { this.remove_PlayLostFocus(value); } }
        event DmciEvents_PlayGotFocusEventHandler DmciEvents_Event.PlayGotFocus { add { this.add_PlayGotFocus(value); } remove { this.remove_PlayGotFocus(value); } }
        event DmciEvents_NextLostFocusEventHandler DmciEvents_Event.NextLostFocus { add { this.add_NextLostFocus(value); } remove { this.remove_NextLostFocus(value); } }
        event DmciEvents_NextGotFocusEventHandler DmciEvents_Event.NextGotFocus { add { this.add_NextGotFocus(value); } remove { this.remove_NextGotFocus(value); } }
        event DmciEvents_PrevLostFocusEventHandler DmciEvents_Event.PrevLostFocus { add { this.add_PrevLostFocus(value); } remove { this.remove_PrevLostFocus(value); } }
        event DmciEvents_PrevGotFocusEventHandler DmciEvents_Event.PrevGotFocus { add { this.add_PrevGotFocus(value); } remove { this.remove_PrevGotFocus(value); } }
        /// <summary>
        /// Nine click events, again one per button; Back is listed last here rather than in the
        /// order of the other groups, which is harmless for the same reason.
        /// </summary>
        event DmciEvents_EjectClickEventHandler DmciEvents_Event.EjectClick { add { this.add_EjectClick(value); } remove { this.remove_EjectClick(value); } }
        event DmciEvents_RecordClickEventHandler DmciEvents_Event.RecordClick { add { this.add_RecordClick(value); } remove { this.remove_RecordClick(value); } }
        event DmciEvents_StopClickEventHandler DmciEvents_Event.StopClick { add { this.add_StopClick(value); } remove { this.remove_StopClick(value); } }
        event DmciEvents_StepClickEventHandler DmciEvents_Event.StepClick { add { this.add_StepClick(value); } remove { this.remove_StepClick(value); } }
        event DmciEvents_PauseClickEventHandler DmciEvents_Event.PauseClick { add { this.add_PauseClick(value); } remove { this.remove_PauseClick(value); } }
        event DmciEvents_PlayClickEventHandler DmciEvents_Event.PlayClick { add { this.add_PlayClick(value); } remove { this.remove_PlayClick(value); } }
        event DmciEvents_NextClickEventHandler DmciEvents_Event.NextClick { add { this.add_NextClick(value); } remove { this.remove_NextClick(value); } }
        event DmciEvents_PrevClickEventHandler DmciEvents_Event.PrevClick { add { this.add_PrevClick(value); } remove { this.remove_PrevClick(value); } }
        event DmciEvents_BackClickEventHandler DmciEvents_Event.BackClick { add { this.add_BackClick(value); } remove { this.remove_BackClick(value); } }
        /// <summary>
        /// Done closes the list, making 44 forwarded events in all; adding an event to
        /// DmciEvents_Event leaves MMControl failing to compile until a line like these implements
        /// it.
        /// </summary>
        event DmciEvents_DoneEventHandler DmciEvents_Event.Done { add { this.add_Done(value); } remove { this.remove_Done(value); } }
    }
}
