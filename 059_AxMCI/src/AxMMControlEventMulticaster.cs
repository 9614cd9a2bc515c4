/*
 * Each callback the control makes on this sink packs its parameters into an argument object and
 * hands it to the parent's matching RaiseOn method. It then copies every field of that object back
 * into the ref parameters, so values a handler wrote reach the control when the callback returns.
 * Focus and status callbacks carry no data; they get a fresh EventArgs and have nothing to copy
 * back. The only state is the parent reference fixed in the constructor. Every callback reads it,
 * and no callback keeps data between calls.
 */
namespace AxMCI {
    
    
    /// <summary>
    /// The sink AxMMControl connects to the control: each event of DmciEvents becomes a raise of
    /// the matching AxMMControl event, with the parent wrapper as sender.
    /// </summary>
    public class AxMMControlEventMulticaster : MCI.DmciEvents {
        
        /// <summary>
        /// This is the target of every raise and the sender every handler sees. Nothing null-checks
        /// it, so a null here makes the first callback throw NullReferenceException.
        /// </summary>
        private AxMMControl parent;
        
        /// <summary>
        /// Only stores the wrapper; there is no other setup, so the instance is usable as soon as
        /// it is built.
        /// </summary>
        public AxMMControlEventMulticaster(AxMMControl parent) {
            this.parent = parent;
        }
        
        /// <summary>
        /// All six drag-drop parameters are ref, so all six go into the event object and all six
        /// come back. That includes data, which lets a handler swap in a different IVBDataObject
        /// instance.
        /// </summary>
        public virtual void OLEDragDrop(ref MCI.IVBDataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y) {
            DmciEvents_OLEDragDropEvent e = new DmciEvents_OLEDragDropEvent(data, effect, button, shift, x, y);
            this.parent.RaiseOnOLEDragDrop(this.parent, e);
            // The copy-back runs only after RaiseOnOLEDragDrop returns. If a handler throws, these
            // assignments are skipped and the control's variables keep the values they came in
            // with.
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }
        
        /// <summary>
        /// Same pattern as OLEDragDrop with one extra ref value, state, which is copied back last
        /// like the rest.
        /// </summary>
        public virtual void OLEDragOver(ref MCI.IVBDataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y, ref short state) {
            DmciEvents_OLEDragOverEvent e = new DmciEvents_OLEDragOverEvent(data, effect, button, shift, x, y, state);
            this.parent.RaiseOnOLEDragOver(this.parent, e);
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
            state = e.state;
        }
        
        /// <summary>
        /// Only effect travels here. A handler that leaves e.effect alone returns the incoming
        /// value, for example 1 in and 1 out.
        /// </summary>
        public virtual void OLECompleteDrag(ref int effect) {
            DmciEvents_OLECompleteDragEvent e = new DmciEvents_OLECompleteDragEvent(effect);
            this.parent.RaiseOnOLECompleteDrag(this.parent, e);
            effect = e.effect;
        }
        
        /// <summary>
        /// Both data and dataFormat pass through the event object, so a handler can replace the
        /// data object or change the format before the control reads them back.
        /// </summary>
        public virtual void OLESetData(ref MCI.IVBDataObject data, ref short dataFormat) {
            DmciEvents_OLESetDataEvent e = new DmciEvents_OLESetDataEvent(data, dataFormat);
            this.parent.RaiseOnOLESetData(this.parent, e);
            data = e.data;
            dataFormat = e.dataFormat;
        }
        
        /// <summary>
        /// effect and defaultCursors are both copied back, so a handler may change either one, for
        /// instance turning defaultCursors from true to false.
        /// </summary>
        public virtual void OLEGiveFeedback(ref int effect, ref bool defaultCursors) {
            DmciEvents_OLEGiveFeedbackEvent e = new DmciEvents_OLEGiveFeedbackEvent(effect, defaultCursors);
            this.parent.RaiseOnOLEGiveFeedback(this.parent, e);
            effect = e.effect;
            defaultCursors = e.defaultCursors;
        }
        
        /// <summary>
        /// allowedEffects goes back to the control after the raise, and no check limits the int a
        /// handler writes into it.
        /// </summary>
        public virtual void OLEStartDrag(ref MCI.IVBDataObject data, ref int allowedEffects) {
            DmciEvents_OLEStartDragEvent e = new DmciEvents_OLEStartDragEvent(data, allowedEffects);
            this.parent.RaiseOnOLEStartDrag(this.parent, e);
            data = e.data;
            allowedEffects = e.allowedEffects;
        }
        
        /// <summary>
        /// The nine Completed callbacks share one shape: a single ref errorcode wrapped in its own
        /// event class, raised, then written back.
        /// </summary>
        public virtual void PrevCompleted(ref int errorcode) {
            DmciEvents_PrevCompletedEvent e = new DmciEvents_PrevCompletedEvent(errorcode);
            this.parent.RaiseOnPrevCompleted(this.parent, e);
            // Worked case: errorcode arrives as 5 and a handler sets e.errorcode to 0, so the
            // control sees 0. If no handler touches it, the control sees 5 again.
            errorcode = e.errorcode;
        }
        
        public virtual void EjectCompleted(ref int errorcode) {
            DmciEvents_EjectCompletedEvent e = new DmciEvents_EjectCompletedEvent(errorcode);
            this.parent.RaiseOnEjectCompleted(this.parent, e);
            errorcode = e.errorcode;
        }
        
        public virtual void RecordCompleted(ref int errorcode) {
            DmciEvents_RecordCompletedEvent e = new DmciEvents_RecordCompletedEvent(errorcode);
            this.parent.RaiseOnRecordCompleted(this.parent, e);
            errorcode = e.errorcode;
        }
        
        public virtual void StopCompleted(ref int errorcode) {
            DmciEvents_StopCompletedEvent e = new DmciEvents_StopCompletedEvent(errorcode);
            this.parent.RaiseOnStopCompleted(this.parent, e);
            errorcode = e.errorcode;
        }
        
        public virtual void StepCompleted(ref int errorcode) {
            DmciEvents_StepCompletedEvent e = new DmciEvents_StepCompletedEvent(errorcode);
            this.parent.RaiseOnStepCompleted(this.parent, e);
            errorcode = e.errorcode;
        }
        
        public virtual void BackCompleted(ref int errorcode) {
            DmciEvents_BackCompletedEvent e = new DmciEvents_BackCompletedEvent(errorcode);
            this.parent.RaiseOnBackCompleted(this.parent, e);
            errorcode = e.errorcode;
        }
        
        public virtual void PauseCompleted(ref int errorcode) {
            DmciEvents_PauseCompletedEvent e = new DmciEvents_PauseCompletedEvent(errorcode);
            this.parent.RaiseOnPauseCompleted(this.parent, e);
            errorcode = e.errorcode;
        }
        
        public virtual void PlayCompleted(ref int errorcode) {
            DmciEvents_PlayCompletedEvent e = new DmciEvents_PlayCompletedEvent(errorcode);
            this.parent.RaiseOnPlayCompleted(this.parent, e);
            errorcode = e.errorcode;
        }
        
        public virtual void NextCompleted(ref int errorcode) {
            DmciEvents_NextCompletedEvent e = new DmciEvents_NextCompletedEvent(errorcode);
            this.parent.RaiseOnNextCompleted(this.parent, e);
            errorcode = e.errorcode;
        }
        
        /// <summary>
        /// The status and focus callbacks take no parameters, so each call builds a new EventArgs
        /// and writes nothing back afterwards.
        /// </summary>
        public virtual void StatusUpdate() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnStatusUpdate(this.parent, e);
        }
        
        public virtual void EjectLostFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnEjectLostFocus(this.parent, e);
        }
        
        public virtual void EjectGotFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnEjectGotFocus(this.parent, e);
        }
        
        public virtual void RecordLostFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnRecordLostFocus(this.parent, e);
        }
        
        public virtual void RecordGotFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnRecordGotFocus(this.parent, e);
        }
        
        public virtual void StopGotFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnStopGotFocus(this.parent, e);
        }
        
        public virtual void StopLostFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnStopLostFocus(this.parent, e);
        }
        
        public virtual void StepLostFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnStepLostFocus(this.parent, e);
        }
        
        public virtual void StepGotFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnStepGotFocus(this.parent, e);
        }
        
        public virtual void BackLostFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnBackLostFocus(this.parent, e);
        }
        
        public virtual void BackGotFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnBackGotFocus(this.parent, e);
        }
        
        public virtual void PauseLostFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnPauseLostFocus(this.parent, e);
        }
        
        public virtual void PauseGotFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnPauseGotFocus(this.parent, e);
        }
        
        public virtual void PlayLostFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnPlayLostFocus(this.parent, e);
        }
        
        public virtual void PlayGotFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnPlayGotFocus(this.parent, e);
        }
        
        public virtual void NextLostFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnNextLostFocus(this.parent, e);
        }
        
        public virtual void NextGotFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnNextGotFocus(this.parent, e);
        }
        
        public virtual void PrevLostFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnPrevLostFocus(this.parent, e);
        }
        
        public virtual void PrevGotFocus() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnPrevGotFocus(this.parent, e);
        }
        
        /// <summary>
        /// The nine Click callbacks pass a single ref cancel through their own event class. Only
        /// the value left in e.cancel when the raise returns reaches the control.
        /// </summary>
        public virtual void EjectClick(ref short cancel) {
            DmciEvents_EjectClickEvent e = new DmciEvents_EjectClickEvent(cancel);
            this.parent.RaiseOnEjectClick(this.parent, e);
            // Example: cancel arrives as 0, a handler sets e.cancel to 1, and this assignment
            // writes 1 into the control's variable. If a handler throws instead, the control keeps
            // 0.
            cancel = e.cancel;
        }
        
        public virtual void RecordClick(ref short cancel) {
            DmciEvents_RecordClickEvent e = new DmciEvents_RecordClickEvent(cancel);
            this.parent.RaiseOnRecordClick(this.parent, e);
            cancel = e.cancel;
        }
        
        public virtual void StopClick(ref short cancel) {
            DmciEvents_StopClickEvent e = new DmciEvents_StopClickEvent(cancel);
            this.parent.RaiseOnStopClick(this.parent, e);
            cancel = e.cancel;
        }
        
        public virtual void StepClick(ref short cancel) {
            DmciEvents_StepClickEvent e = new DmciEvents_StepClickEvent(cancel);
            this.parent.RaiseOnStepClick(this.parent, e);
            cancel = e.cancel;
        }
        
        public virtual void PauseClick(ref short cancel) {
            DmciEvents_PauseClickEvent e = new DmciEvents_PauseClickEvent(cancel);
            this.parent.RaiseOnPauseClick(this.parent, e);
            cancel = e.cancel;
        }
        
        public virtual void PlayClick(ref short cancel) {
            DmciEvents_PlayClickEvent e = new DmciEvents_PlayClickEvent(cancel);
            this.parent.RaiseOnPlayClick(this.parent, e);
            cancel = e.cancel;
        }
        
        public virtual void NextClick(ref short cancel) {
            DmciEvents_NextClickEvent e = new DmciEvents_NextClickEvent(cancel);
            this.parent.RaiseOnNextClick(this.parent, e);
            cancel = e.cancel;
        }
        
        public virtual void PrevClick(ref short cancel) {
            DmciEvents_PrevClickEvent e = new DmciEvents_PrevClickEvent(cancel);
            this.parent.RaiseOnPrevClick(this.parent, e);
            cancel = e.cancel;
        }
        
        public virtual void BackClick(ref short cancel) {
            DmciEvents_BackClickEvent e = new DmciEvents_BackClickEvent(cancel);
            this.parent.RaiseOnBackClick(this.parent, e);
            cancel = e.cancel;
        }
        
        /// <summary>
        /// Done follows the Click pattern with notifyCode in place of cancel, wrapped in
        /// DmciEvents_DoneEvent.
        /// </summary>
        public virtual void Done(ref short notifyCode) {
            DmciEvents_DoneEvent e = new DmciEvents_DoneEvent(notifyCode);
            this.parent.RaiseOnDone(this.parent, e);
            // Whatever notifyCode the handlers leave in the event object is what the control reads
            // after this callback returns.
            notifyCode = e.notifyCode;
        }
    }
}
