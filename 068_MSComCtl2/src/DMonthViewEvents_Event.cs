/*
 * Gives .NET code the eighteen month-view source events as events, one for each DMonthViewEvents
 * method, with the same names and order. It is hidden from COM.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    /// <summary>
    /// The events of DMonthViewEvents as .NET events, which MonthView declares.
    /// </summary>
    [ComVisible(false)]
    public interface DMonthViewEvents_Event
    {
        /// <summary>
        /// Each handler delegate keeps the source method's by-reference arguments, so a handler's
        /// writes can travel back to the caller.
        /// </summary>
        event DMonthViewEvents_OLEDragDropEventHandler OLEDragDrop;
        event DMonthViewEvents_OLEDragOverEventHandler OLEDragOver;
        event DMonthViewEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event DMonthViewEvents_OLESetDataEventHandler OLESetData;
        event DMonthViewEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event DMonthViewEvents_OLEStartDragEventHandler OLEStartDrag;
        event DMonthViewEvents_MouseUpEventHandler MouseUp;
        event DMonthViewEvents_MouseMoveEventHandler MouseMove;
        event DMonthViewEvents_MouseDownEventHandler MouseDown;
        /// <summary>
        /// KeyPress, KeyUp and KeyDown handlers get their key argument by reference and can change
        /// it.
        /// </summary>
        event DMonthViewEvents_KeyPressEventHandler KeyPress;
        event DMonthViewEvents_KeyUpEventHandler KeyUp;
        event DMonthViewEvents_KeyDownEventHandler KeyDown;
        event DMonthViewEvents_DblClickEventHandler DblClick;
        event DMonthViewEvents_ClickEventHandler Click;
        event DMonthViewEvents_SelChangeEventHandler SelChange;
        /// <summary>
        /// GetDayBold passes State by reference as an Array, so a handler can fill it or replace
        /// it.
        /// </summary>
        event DMonthViewEvents_GetDayBoldEventHandler GetDayBold;
        event DMonthViewEvents_DateDblClickEventHandler DateDblClick;
        event DMonthViewEvents_DateClickEventHandler DateClick;
    }
}
