/*
 * Exposes the twelve events of DUpDownEvents as .NET events, with the same names and order, hidden
 * from COM.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    /// <summary>
    /// The events of DUpDownEvents as .NET events, which UpDown declares.
    /// </summary>
    [ComVisible(false)]
    public interface DUpDownEvents_Event
    {
        /// <summary>
        /// Each event uses its DUpDownEvents_ delegate, the same types the abstract events of
        /// __UpDown use. One event declared in a subclass of __UpDown can therefore override the
        /// abstract event and satisfy this interface at once.
        /// </summary>
        event DUpDownEvents_OLEDragDropEventHandler OLEDragDrop;
        event DUpDownEvents_OLEDragOverEventHandler OLEDragOver;
        event DUpDownEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event DUpDownEvents_OLESetDataEventHandler OLESetData;
        event DUpDownEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event DUpDownEvents_OLEStartDragEventHandler OLEStartDrag;
        event DUpDownEvents_MouseUpEventHandler MouseUp;
        event DUpDownEvents_MouseMoveEventHandler MouseMove;
        event DUpDownEvents_MouseDownEventHandler MouseDown;
        event DUpDownEvents_UpClickEventHandler UpClick;
        event DUpDownEvents_DownClickEventHandler DownClick;
        event DUpDownEvents_ChangeEventHandler Change;
    }
}
