/*
 * Declares the up-down control's twelve events as abstract, so UpDown must override each one with
 * its own add and remove.
 */
namespace MSComCtl2
{
    /// <summary>
    /// The control's default interface, written as an abstract class because UpDown overrides its
    /// events. It holds only those events.
    /// </summary>
    public abstract class __UpDown
    {
        /// <summary>
        /// These are real events, unlike the accessor methods of __DTPicker, so += reaches them on
        /// any __UpDown reference. Each one matches a DUpDownEvents_Event event by name and
        /// delegate type.
        /// </summary>
        public abstract event DUpDownEvents_OLEDragDropEventHandler OLEDragDrop;

        public abstract event DUpDownEvents_OLEDragOverEventHandler OLEDragOver;

        public abstract event DUpDownEvents_OLECompleteDragEventHandler OLECompleteDrag;

        public abstract event DUpDownEvents_OLESetDataEventHandler OLESetData;

        public abstract event DUpDownEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;

        public abstract event DUpDownEvents_OLEStartDragEventHandler OLEStartDrag;

        public abstract event DUpDownEvents_MouseUpEventHandler MouseUp;

        public abstract event DUpDownEvents_MouseMoveEventHandler MouseMove;

        public abstract event DUpDownEvents_MouseDownEventHandler MouseDown;

        public abstract event DUpDownEvents_UpClickEventHandler UpClick;

        public abstract event DUpDownEvents_DownClickEventHandler DownClick;

        /// <summary>
        /// Change closes the list, in the same order as DUpDownEvents.
        /// </summary>
        public abstract event DUpDownEvents_ChangeEventHandler Change;
    }
}
