/*
 * Lists the date picker's twenty events for .NET code, each typed by a delegate named after it.
 * DDTPickerEvents_SinkHelper holds one field of each of these types, so a handler subscribed here
 * becomes the delegate that a sink calls when the control raises the event.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    /// <summary>
    /// The events of DDTPickerEvents as .NET events, which DTPicker provides through its add_
    /// and remove_ methods.
    /// </summary>
    [ComVisible(false)]
    public interface DDTPickerEvents_Event
    {
        event DDTPickerEvents_OLEDragDropEventHandler OLEDragDrop;
        event DDTPickerEvents_OLEDragOverEventHandler OLEDragOver;
        event DDTPickerEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event DDTPickerEvents_OLESetDataEventHandler OLESetData;
        event DDTPickerEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event DDTPickerEvents_OLEStartDragEventHandler OLEStartDrag;
        event DDTPickerEvents_MouseUpEventHandler MouseUp;
        event DDTPickerEvents_MouseMoveEventHandler MouseMove;
        event DDTPickerEvents_MouseDownEventHandler MouseDown;
        event DDTPickerEvents_KeyPressEventHandler KeyPress;
        event DDTPickerEvents_KeyUpEventHandler KeyUp;
        event DDTPickerEvents_KeyDownEventHandler KeyDown;
        event DDTPickerEvents_DblClickEventHandler DblClick;
        event DDTPickerEvents_ClickEventHandler Click;
        /// <summary>
        /// FormatSize and Format pass a callback field to the handler and take a result back
        /// through an out parameter, a size and a string. With no handler, the sink returns 0 or
        /// null.
        /// </summary>
        event DDTPickerEvents_FormatSizeEventHandler FormatSize;
        event DDTPickerEvents_FormatEventHandler Format;
        event DDTPickerEvents_DropDownEventHandler DropDown;
        event DDTPickerEvents_CloseUpEventHandler CloseUp;
        event DDTPickerEvents_ChangeEventHandler Change;
        event DDTPickerEvents_CallbackKeyDownEventHandler CallbackKeyDown;
    }
}
