/*
 * Declares one abstract add_ and one abstract remove_ method for each of the 44 control events, 88
 * in all, with no fields, declared constructors or bodies. A concrete subclass must override all
 * of them before it can be created; MMControl does so, and its explicit DmciEvents_Event events
 * call these methods, so the overrides decide what adding and removing a handler does. Since they
 * are plain methods rather than C# events, callers attach a handler by calling add_X(handler) and
 * detach it with remove_X(handler), not with += on a __MMControl reference.
 */
namespace MCI
{
    using System;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// The control's default interface, written as an abstract class because MMControl overrides
    /// its event accessors. It holds only those accessors; the control's properties and methods
    /// are reached through Imci.
    /// </summary>
    public abstract class __MMControl {
        
        /// <summary>
        /// Each add_/remove_ pair takes the same delegate type, so a handler added through one
        /// member of the pair can be passed back to the other; the six OLE drag pairs open the
        /// list.
        /// </summary>
        public abstract void add_OLEDragDrop(DmciEvents_OLEDragDropEventHandler handler);
        
        /// <summary>
        /// remove_ returns void, so the signature gives the caller no way to learn whether the
        /// handler was found.
        /// </summary>
        public abstract void remove_OLEDragDrop(DmciEvents_OLEDragDropEventHandler handler);
        
        /// <summary>
        /// Every parameter is named handler and is a delegate, so null compiles as an argument;
        /// what happens then is left to the override.
        /// </summary>
        public abstract void add_OLEDragOver(DmciEvents_OLEDragOverEventHandler handler);
        
        public abstract void remove_OLEDragOver(DmciEvents_OLEDragOverEventHandler handler);
        
        public abstract void add_OLECompleteDrag(DmciEvents_OLECompleteDragEventHandler handler);
        
        public abstract void remove_OLECompleteDrag(DmciEvents_OLECompleteDragEventHandler handler);
        
        public abstract void add_OLESetData(DmciEvents_OLESetDataEventHandler handler);
        
        public abstract void remove_OLESetData(DmciEvents_OLESetDataEventHandler handler);
        
        public abstract void add_OLEGiveFeedback(DmciEvents_OLEGiveFeedbackEventHandler handler);
        
        public abstract void remove_OLEGiveFeedback(DmciEvents_OLEGiveFeedbackEventHandler handler);
        
        public abstract void add_OLEStartDrag(DmciEvents_OLEStartDragEventHandler handler);
        
        public abstract void remove_OLEStartDrag(DmciEvents_OLEStartDragEventHandler handler);
        
        /// <summary>
        /// The nine completion pairs follow, Prev first, in the same order as the events in
        /// MMControl.Events, though overriding matches by name and signature, not position.
        /// </summary>
        public abstract void add_PrevCompleted(DmciEvents_PrevCompletedEventHandler handler);
        
        public abstract void remove_PrevCompleted(DmciEvents_PrevCompletedEventHandler handler);
        
        public abstract void add_EjectCompleted(DmciEvents_EjectCompletedEventHandler handler);
        
        public abstract void remove_EjectCompleted(DmciEvents_EjectCompletedEventHandler handler);
        
        public abstract void add_RecordCompleted(DmciEvents_RecordCompletedEventHandler handler);
        
        public abstract void remove_RecordCompleted(DmciEvents_RecordCompletedEventHandler handler);
        
        public abstract void add_StopCompleted(DmciEvents_StopCompletedEventHandler handler);
        
        public abstract void remove_StopCompleted(DmciEvents_StopCompletedEventHandler handler);
        
        public abstract void add_StepCompleted(DmciEvents_StepCompletedEventHandler handler);
        
        public abstract void remove_StepCompleted(DmciEvents_StepCompletedEventHandler handler);
        
        public abstract void add_BackCompleted(DmciEvents_BackCompletedEventHandler handler);
        
        public abstract void remove_BackCompleted(DmciEvents_BackCompletedEventHandler handler);
        
        /// <summary>
        /// Because the class is abstract and declares nothing else, a type deriving from it needs
        /// only these 88 overrides and no COM object.
        /// </summary>
        public abstract void add_PauseCompleted(DmciEvents_PauseCompletedEventHandler handler);
        
        public abstract void remove_PauseCompleted(DmciEvents_PauseCompletedEventHandler handler);
        
        public abstract void add_PlayCompleted(DmciEvents_PlayCompletedEventHandler handler);
        
        public abstract void remove_PlayCompleted(DmciEvents_PlayCompletedEventHandler handler);
        
        public abstract void add_NextCompleted(DmciEvents_NextCompletedEventHandler handler);
        
        public abstract void remove_NextCompleted(DmciEvents_NextCompletedEventHandler handler);
        
        /// <summary>
        /// StatusUpdate is the one pair between the completion and focus groups that belongs to no
        /// button.
        /// </summary>
        public abstract void add_StatusUpdate(DmciEvents_StatusUpdateEventHandler handler);
        
        public abstract void remove_StatusUpdate(DmciEvents_StatusUpdateEventHandler handler);
        
        /// <summary>
        /// Eighteen focus pairs start here, two per button; an override missing for any of them, or
        /// a misspelled name, stops MMControl from compiling rather than failing at run time.
        /// </summary>
        public abstract void add_EjectLostFocus(DmciEvents_EjectLostFocusEventHandler handler);
        
        public abstract void remove_EjectLostFocus(DmciEvents_EjectLostFocusEventHandler handler);
        
        public abstract void add_EjectGotFocus(DmciEvents_EjectGotFocusEventHandler handler);
        
        public abstract void remove_EjectGotFocus(DmciEvents_EjectGotFocusEventHandler handler);
        
        public abstract void add_RecordLostFocus(DmciEvents_RecordLostFocusEventHandler handler);
        
        public abstract void remove_RecordLostFocus(DmciEvents_RecordLostFocusEventHandler handler);
        
        public abstract void add_RecordGotFocus(DmciEvents_RecordGotFocusEventHandler handler);
        
        public abstract void remove_RecordGotFocus(DmciEvents_RecordGotFocusEventHandler handler);
        
        /// <summary>
        /// Stop's GotFocus pair comes before its LostFocus pair, unlike the other buttons; order
        /// has no effect on overriding.
        /// </summary>
        public abstract void add_StopGotFocus(DmciEvents_StopGotFocusEventHandler handler);
        
        public abstract void remove_StopGotFocus(DmciEvents_StopGotFocusEventHandler handler);
        
        public abstract void add_StopLostFocus(DmciEvents_StopLostFocusEventHandler handler);
        
        public abstract void remove_StopLostFocus(DmciEvents_StopLostFocusEventHandler handler);
        
        public abstract void add_StepLostFocus(DmciEvents_StepLostFocusEventHandler handler);
        
        public abstract void remove_StepLostFocus(DmciEvents_StepLostFocusEventHandler handler);
        
        public abstract void add_StepGotFocus(DmciEvents_StepGotFocusEventHandler handler);
        
        public abstract void remove_StepGotFocus(DmciEvents_StepGotFocusEventHandler handler);
        
        public abstract void add_BackLostFocus(DmciEvents_BackLostFocusEventHandler handler);
        
        public abstract void remove_BackLostFocus(DmciEvents_BackLostFocusEventHandler handler);
        
        public abstract void add_BackGotFocus(DmciEvents_BackGotFocusEventHandler handler);
        
        public abstract void remove_BackGotFocus(DmciEvents_BackGotFocusEventHandler handler);
        
        public abstract void add_PauseLostFocus(DmciEvents_PauseLostFocusEventHandler handler);
        
        public abstract void remove_PauseLostFocus(DmciEvents_PauseLostFocusEventHandler handler);
        
        public abstract void add_PauseGotFocus(DmciEvents_PauseGotFocusEventHandler handler);
        
        public abstract void remove_PauseGotFocus(DmciEvents_PauseGotFocusEventHandler handler);
        
        public abstract void add_PlayLostFocus(DmciEvents_PlayLostFocusEventHandler handler);
        
        public abstract void remove_PlayLostFocus(DmciEvents_PlayLostFocusEventHandler handler);
        
        public abstract void add_PlayGotFocus(DmciEvents_PlayGotFocusEventHandler handler);
        
        public abstract void remove_PlayGotFocus(DmciEvents_PlayGotFocusEventHandler handler);
        
        public abstract void add_NextLostFocus(DmciEvents_NextLostFocusEventHandler handler);
        
        public abstract void remove_NextLostFocus(DmciEvents_NextLostFocusEventHandler handler);
        
        public abstract void add_NextGotFocus(DmciEvents_NextGotFocusEventHandler handler);
        
        public abstract void remove_NextGotFocus(DmciEvents_NextGotFocusEventHandler handler);
        
        public abstract void add_PrevLostFocus(DmciEvents_PrevLostFocusEventHandler handler);
        
        public abstract void remove_PrevLostFocus(DmciEvents_PrevLostFocusEventHandler handler);
        
        public abstract void add_PrevGotFocus(DmciEvents_PrevGotFocusEventHandler handler);
        
        public abstract void remove_PrevGotFocus(DmciEvents_PrevGotFocusEventHandler handler);
        
        /// <summary>
        /// Nine click pairs, one per button, with Back last.
        /// </summary>
        public abstract void add_EjectClick(DmciEvents_EjectClickEventHandler handler);
        
        public abstract void remove_EjectClick(DmciEvents_EjectClickEventHandler handler);
        
        public abstract void add_RecordClick(DmciEvents_RecordClickEventHandler handler);
        
        public abstract void remove_RecordClick(DmciEvents_RecordClickEventHandler handler);
        
        public abstract void add_StopClick(DmciEvents_StopClickEventHandler handler);
        
        public abstract void remove_StopClick(DmciEvents_StopClickEventHandler handler);
        
        public abstract void add_StepClick(DmciEvents_StepClickEventHandler handler);
        
        public abstract void remove_StepClick(DmciEvents_StepClickEventHandler handler);
        
        public abstract void add_PauseClick(DmciEvents_PauseClickEventHandler handler);
        
        public abstract void remove_PauseClick(DmciEvents_PauseClickEventHandler handler);
        
        public abstract void add_PlayClick(DmciEvents_PlayClickEventHandler handler);
        
        public abstract void remove_PlayClick(DmciEvents_PlayClickEventHandler handler);
        
        public abstract void add_NextClick(DmciEvents_NextClickEventHandler handler);
        
        public abstract void remove_NextClick(DmciEvents_NextClickEventHandler handler);
        
        public abstract void add_PrevClick(DmciEvents_PrevClickEventHandler handler);
        
        public abstract void remove_PrevClick(DmciEvents_PrevClickEventHandler handler);
        
        /// <summary>
        /// BackClick sits after PrevClick, matching the order in MMControl.Events.
        /// </summary>
        public abstract void add_BackClick(DmciEvents_BackClickEventHandler handler);
        
        public abstract void remove_BackClick(DmciEvents_BackClickEventHandler handler);
        
        /// <summary>
        /// Done, the last pair, completes the 44; changing a parameter type here changes the
        /// signature MMControl must override and the one its DmciEvents_Event.Done accessor calls.
        /// </summary>
        public abstract void add_Done(DmciEvents_DoneEventHandler handler);
        
        public abstract void remove_Done(DmciEvents_DoneEventHandler handler);
    }
}
