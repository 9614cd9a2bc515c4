/*
 * Receives the control's 44 callbacks and forwards each one to a delegate field of the matching
 * handler type. Every argument is passed on by ref, so a handler's changes go back to the control
 * through the call. Each callback first checks its field for null, which lets one instance serve a
 * single subscription while the other 43 callbacks return without effect. ClassInterface(None)
 * means no class interface is generated, so COM reaches the object only through DmciEvents.
 */
namespace MCI
{
    using System;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// The sink MMControl advises, one per subscription. Only the delegate of the event it was made
    /// for is set; every other callback finds its delegate null and does nothing.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class DmciEvents_SinkHelper : DmciEvents {
        
        /// <summary>
        /// Cookie returned by Advise; the matching Unadvise needs it.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Holds the OLEDragDrop handler; a null value turns the callback below into a no-op.
        /// </summary>
        public DmciEvents_OLEDragDropEventHandler m_OLEDragDropDelegate;
        
        /// <summary>
        /// All six arguments go through by ref, so if the handler sets Effect to 0, the control
        /// gets 0 back after the call.
        /// </summary>
        public void OLEDragDrop(ref IVBDataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y) {
            // This null test keeps a sink made for another event from failing when this callback
            // arrives.
            if ((m_OLEDragDropDelegate != null)) {
                m_OLEDragDropDelegate(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y);
            }
        }
        
        public DmciEvents_OLEDragOverEventHandler m_OLEDragOverDelegate;
        
        /// <summary>
        /// The seven ref arguments are forwarded in the order the delegate declares them. Passing
        /// them out of order would still compile wherever the types match, for example by swapping
        /// x and y or Button and Shift.
        /// </summary>
        public void OLEDragOver(ref IVBDataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y, ref short State) {
            if ((m_OLEDragOverDelegate != null)) {
                m_OLEDragOverDelegate(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y, ref State);
            }
        }
        
        public DmciEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate;
        
        /// <summary>
        /// Only Effect travels here, and a handler's write to it reaches the caller through the
        /// same ref.
        /// </summary>
        public void OLECompleteDrag(ref int Effect) {
            if ((m_OLECompleteDragDelegate != null)) {
                m_OLECompleteDragDelegate(ref Effect);
            }
        }
        
        public DmciEvents_OLESetDataEventHandler m_OLESetDataDelegate;
        
        /// <summary>
        /// The ref on Data lets a handler hand back a different object, not just change the one it
        /// was given.
        /// </summary>
        public void OLESetData(ref IVBDataObject Data, ref short DataFormat) {
            if ((m_OLESetDataDelegate != null)) {
                m_OLESetDataDelegate(ref Data, ref DataFormat);
            }
        }
        
        public DmciEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;
        
        /// <summary>
        /// Effect and DefaultCursors are both forwarded by ref, so a handler can set either one
        /// before returning.
        /// </summary>
        public void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors) {
            if ((m_OLEGiveFeedbackDelegate != null)) {
                m_OLEGiveFeedbackDelegate(ref Effect, ref DefaultCursors);
            }
        }
        
        public DmciEvents_OLEStartDragEventHandler m_OLEStartDragDelegate;
        
        /// <summary>
        /// AllowedEffects is passed by ref, so the control sees whatever value the handler leaves
        /// in it.
        /// </summary>
        public void OLEStartDrag(ref IVBDataObject Data, ref int AllowedEffects) {
            if ((m_OLEStartDragDelegate != null)) {
                m_OLEStartDragDelegate(ref Data, ref AllowedEffects);
            }
        }
        
        /// <summary>
        /// Holds the handler for PrevCompleted; the eight other Completed fields below work the
        /// same way.
        /// </summary>
        public DmciEvents_PrevCompletedEventHandler m_PrevCompletedDelegate;
        
        /// <summary>
        /// Errorcode is forwarded by ref. With no handler set, the control gets back the same value
        /// it sent.
        /// </summary>
        public void PrevCompleted(ref int Errorcode) {
            if ((m_PrevCompletedDelegate != null)) {
                m_PrevCompletedDelegate(ref Errorcode);
            }
        }
        
        public DmciEvents_EjectCompletedEventHandler m_EjectCompletedDelegate;
        
        public void EjectCompleted(ref int Errorcode) {
            if ((m_EjectCompletedDelegate != null)) {
                m_EjectCompletedDelegate(ref Errorcode);
            }
        }
        
        public DmciEvents_RecordCompletedEventHandler m_RecordCompletedDelegate;
        
        /// <summary>
        /// RecordCompleted follows PrevCompleted: Errorcode goes to the handler by ref, or stays as
        /// sent when no handler is set.
        /// </summary>
        public void RecordCompleted(ref int Errorcode) {
            if ((m_RecordCompletedDelegate != null)) {
                m_RecordCompletedDelegate(ref Errorcode);
            }
        }
        
        public DmciEvents_StopCompletedEventHandler m_StopCompletedDelegate;
        
        public void StopCompleted(ref int Errorcode) {
            if ((m_StopCompletedDelegate != null)) {
                m_StopCompletedDelegate(ref Errorcode);
            }
        }
        
        public DmciEvents_StepCompletedEventHandler m_StepCompletedDelegate;
        
        public void StepCompleted(ref int Errorcode) {
            if ((m_StepCompletedDelegate != null)) {
                m_StepCompletedDelegate(ref Errorcode);
            }
        }
        
        public DmciEvents_BackCompletedEventHandler m_BackCompletedDelegate;
        
        /// <summary>
        /// BackCompleted's handler may overwrite Errorcode, and the new int is what returns through
        /// the dispatch call.
        /// </summary>
        public void BackCompleted(ref int Errorcode) {
            if ((m_BackCompletedDelegate != null)) {
                m_BackCompletedDelegate(ref Errorcode);
            }
        }
        
        public DmciEvents_PauseCompletedEventHandler m_PauseCompletedDelegate;
        
        public void PauseCompleted(ref int Errorcode) {
            if ((m_PauseCompletedDelegate != null)) {
                m_PauseCompletedDelegate(ref Errorcode);
            }
        }
        
        public DmciEvents_PlayCompletedEventHandler m_PlayCompletedDelegate;
        
        /// <summary>
        /// PlayCompleted forwards Errorcode the same way, so a handler that sets it to 0 returns 0
        /// to the control.
        /// </summary>
        public void PlayCompleted(ref int Errorcode) {
            if ((m_PlayCompletedDelegate != null)) {
                m_PlayCompletedDelegate(ref Errorcode);
            }
        }
        
        public DmciEvents_NextCompletedEventHandler m_NextCompletedDelegate;
        
        public void NextCompleted(ref int Errorcode) {
            if ((m_NextCompletedDelegate != null)) {
                m_NextCompletedDelegate(ref Errorcode);
            }
        }
        
        /// <summary>
        /// Holds the StatusUpdate handler. StatusUpdate and the focus callbacks below pass no
        /// arguments, so they return nothing to the control.
        /// </summary>
        public DmciEvents_StatusUpdateEventHandler m_StatusUpdateDelegate;
        
        public void StatusUpdate() {
            if ((m_StatusUpdateDelegate != null)) {
                m_StatusUpdateDelegate();
            }
        }
        
        /// <summary>
        /// Focus fields come in pairs, one pair per button. In a sink made for PlayGotFocus, for
        /// example, only m_PlayGotFocusDelegate is non-null, so EjectLostFocus here does nothing.
        /// </summary>
        public DmciEvents_EjectLostFocusEventHandler m_EjectLostFocusDelegate;
        
        public void EjectLostFocus() {
            if ((m_EjectLostFocusDelegate != null)) {
                m_EjectLostFocusDelegate();
            }
        }
        
        public DmciEvents_EjectGotFocusEventHandler m_EjectGotFocusDelegate;
        
        public void EjectGotFocus() {
            if ((m_EjectGotFocusDelegate != null)) {
                m_EjectGotFocusDelegate();
            }
        }
        
        public DmciEvents_RecordLostFocusEventHandler m_RecordLostFocusDelegate;
        
        /// <summary>
        /// Record's focus pair, like every pair, runs a handler only for the one event this sink
        /// was made for.
        /// </summary>
        public void RecordLostFocus() {
            if ((m_RecordLostFocusDelegate != null)) {
                m_RecordLostFocusDelegate();
            }
        }
        
        public DmciEvents_RecordGotFocusEventHandler m_RecordGotFocusDelegate;
        
        public void RecordGotFocus() {
            if ((m_RecordGotFocusDelegate != null)) {
                m_RecordGotFocusDelegate();
            }
        }
        
        /// <summary>
        /// Stop's GotFocus member comes before its LostFocus member, as in DmciEvents. Member order
        /// in this class has no bearing on which callback runs, because interface members are
        /// matched by name and signature.
        /// </summary>
        public DmciEvents_StopGotFocusEventHandler m_StopGotFocusDelegate;
        
        public void StopGotFocus() {
            if ((m_StopGotFocusDelegate != null)) {
                m_StopGotFocusDelegate();
            }
        }
        
        public DmciEvents_StopLostFocusEventHandler m_StopLostFocusDelegate;
        
        public void StopLostFocus() {
            if ((m_StopLostFocusDelegate != null)) {
                m_StopLostFocusDelegate();
            }
        }
        
        public DmciEvents_StepLostFocusEventHandler m_StepLostFocusDelegate;
        
        public void StepLostFocus() {
            if ((m_StepLostFocusDelegate != null)) {
                m_StepLostFocusDelegate();
            }
        }
        
        public DmciEvents_StepGotFocusEventHandler m_StepGotFocusDelegate;
        
        public void StepGotFocus() {
            if ((m_StepGotFocusDelegate != null)) {
                m_StepGotFocusDelegate();
            }
        }
        
        public DmciEvents_BackLostFocusEventHandler m_BackLostFocusDelegate;
        
        /// <summary>
        /// With no delegate set, Back's LostFocus callback simply returns.
        /// </summary>
        public void BackLostFocus() {
            if ((m_BackLostFocusDelegate != null)) {
                m_BackLostFocusDelegate();
            }
        }
        
        public DmciEvents_BackGotFocusEventHandler m_BackGotFocusDelegate;
        
        public void BackGotFocus() {
            if ((m_BackGotFocusDelegate != null)) {
                m_BackGotFocusDelegate();
            }
        }
        
        public DmciEvents_PauseLostFocusEventHandler m_PauseLostFocusDelegate;
        
        public void PauseLostFocus() {
            if ((m_PauseLostFocusDelegate != null)) {
                m_PauseLostFocusDelegate();
            }
        }
        
        public DmciEvents_PauseGotFocusEventHandler m_PauseGotFocusDelegate;
        
        public void PauseGotFocus() {
            if ((m_PauseGotFocusDelegate != null)) {
                m_PauseGotFocusDelegate();
            }
        }
        
        public DmciEvents_PlayLostFocusEventHandler m_PlayLostFocusDelegate;
        
        public void PlayLostFocus() {
            if ((m_PlayLostFocusDelegate != null)) {
                m_PlayLostFocusDelegate();
            }
        }
        
        public DmciEvents_PlayGotFocusEventHandler m_PlayGotFocusDelegate;
        
        public void PlayGotFocus() {
            if ((m_PlayGotFocusDelegate != null)) {
                m_PlayGotFocusDelegate();
            }
        }
        
        public DmciEvents_NextLostFocusEventHandler m_NextLostFocusDelegate;
        
        public void NextLostFocus() {
            if ((m_NextLostFocusDelegate != null)) {
                m_NextLostFocusDelegate();
            }
        }
        
        public DmciEvents_NextGotFocusEventHandler m_NextGotFocusDelegate;
        
        public void NextGotFocus() {
            if ((m_NextGotFocusDelegate != null)) {
                m_NextGotFocusDelegate();
            }
        }
        
        public DmciEvents_PrevLostFocusEventHandler m_PrevLostFocusDelegate;
        
        /// <summary>
        /// Prev's focus callbacks end the focus group, and each one is a parameterless,
        /// null-checked call.
        /// </summary>
        public void PrevLostFocus() {
            if ((m_PrevLostFocusDelegate != null)) {
                m_PrevLostFocusDelegate();
            }
        }
        
        public DmciEvents_PrevGotFocusEventHandler m_PrevGotFocusDelegate;
        
        public void PrevGotFocus() {
            if ((m_PrevGotFocusDelegate != null)) {
                m_PrevGotFocusDelegate();
            }
        }
        
        /// <summary>
        /// Holds the EjectClick handler; the nine Click fields differ only in their delegate type.
        /// </summary>
        public DmciEvents_EjectClickEventHandler m_EjectClickDelegate;
        
        /// <summary>
        /// Cancel is forwarded by ref: if the control passes 0 and the handler sets 1, the control
        /// gets 1 back after the call returns. With no handler, it gets back 0.
        /// </summary>
        public void EjectClick(ref short Cancel) {
            if ((m_EjectClickDelegate != null)) {
                m_EjectClickDelegate(ref Cancel);
            }
        }
        
        public DmciEvents_RecordClickEventHandler m_RecordClickDelegate;
        
        public void RecordClick(ref short Cancel) {
            if ((m_RecordClickDelegate != null)) {
                m_RecordClickDelegate(ref Cancel);
            }
        }
        
        public DmciEvents_StopClickEventHandler m_StopClickDelegate;
        
        /// <summary>
        /// StopClick hands its handler the same short variable it received, so the value is written
        /// back without any copy here.
        /// </summary>
        public void StopClick(ref short Cancel) {
            if ((m_StopClickDelegate != null)) {
                m_StopClickDelegate(ref Cancel);
            }
        }
        
        public DmciEvents_StepClickEventHandler m_StepClickDelegate;
        
        public void StepClick(ref short Cancel) {
            if ((m_StepClickDelegate != null)) {
                m_StepClickDelegate(ref Cancel);
            }
        }
        
        public DmciEvents_PauseClickEventHandler m_PauseClickDelegate;
        
        public void PauseClick(ref short Cancel) {
            if ((m_PauseClickDelegate != null)) {
                m_PauseClickDelegate(ref Cancel);
            }
        }
        
        public DmciEvents_PlayClickEventHandler m_PlayClickDelegate;
        
        /// <summary>
        /// PlayClick forwards Cancel in the same way as EjectClick; without a handler, Cancel is
        /// returned unchanged.
        /// </summary>
        public void PlayClick(ref short Cancel) {
            if ((m_PlayClickDelegate != null)) {
                m_PlayClickDelegate(ref Cancel);
            }
        }
        
        public DmciEvents_NextClickEventHandler m_NextClickDelegate;
        
        public void NextClick(ref short Cancel) {
            if ((m_NextClickDelegate != null)) {
                m_NextClickDelegate(ref Cancel);
            }
        }
        
        public DmciEvents_PrevClickEventHandler m_PrevClickDelegate;
        
        /// <summary>
        /// PrevClick forwards Cancel by ref; taking it by value here would drop any change the
        /// handler makes.
        /// </summary>
        public void PrevClick(ref short Cancel) {
            if ((m_PrevClickDelegate != null)) {
                m_PrevClickDelegate(ref Cancel);
            }
        }
        
        public DmciEvents_BackClickEventHandler m_BackClickDelegate;
        
        /// <summary>
        /// BackClick, the last of the clicks, forwards Cancel in the same way as the other eight.
        /// </summary>
        public void BackClick(ref short Cancel) {
            if ((m_BackClickDelegate != null)) {
                m_BackClickDelegate(ref Cancel);
            }
        }
        
        /// <summary>
        /// Holds the Done handler, the last of the 44 delegate fields.
        /// </summary>
        public DmciEvents_DoneEventHandler m_DoneDelegate;
        
        /// <summary>
        /// NotifyCode is forwarded by ref like the Cancel values of the clicks, so a handler's
        /// write returns to the control. If the field is null, the callback returns at once.
        /// </summary>
        public void Done(ref short NotifyCode) {
            if ((m_DoneDelegate != null)) {
                m_DoneDelegate(ref NotifyCode);
            }
        }
    }
}
