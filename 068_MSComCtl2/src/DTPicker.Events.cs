/*
 * Implements each event of DDTPickerEvents_Event explicitly by forwarding its add and remove to
 * the matching add_ and remove_ methods that DTPicker overrides from __DTPicker. Because the
 * implementations are explicit, these events can be reached only through a DDTPickerEvents_Event
 * reference, so code holding a DTPicker must cast first. No state is kept here. What an add or a
 * remove actually does depends entirely on those overrides.
 */
namespace MSComCtl2
{
    /// <summary>
    /// Joins the events of DDTPickerEvents_Event to DTPicker's add_ and remove_ methods,
    /// so a handler added with += on the event interface goes through the same sinks.
    /// </summary>
    public partial class DTPicker
    {
        /// <summary>
        /// Each event passes value through unchanged. Subscribing through the interface and calling
        /// add_OLEDragDrop or remove_OLEDragDrop directly therefore reach the same override.
        /// </summary>
        event DDTPickerEvents_OLEDragDropEventHandler DDTPickerEvents_Event.OLEDragDrop { add { this.add_OLEDragDrop(value); } remove { this.remove_OLEDragDrop(value); } }
        event DDTPickerEvents_OLEDragOverEventHandler DDTPickerEvents_Event.OLEDragOver { add { this.add_OLEDragOver(value); } remove { this.remove_OLEDragOver(value); } }
        event DDTPickerEvents_OLECompleteDragEventHandler DDTPickerEvents_Event.OLECompleteDrag { add { this.add_OLECompleteDrag(value); } remove { this.remove_OLECompleteDrag(value); } }
        event DDTPickerEvents_OLESetDataEventHandler DDTPickerEvents_Event.OLESetData { add { this.add_OLESetData(value); } remove { this.remove_OLESetData(value); } }
        event DDTPickerEvents_OLEGiveFeedbackEventHandler DDTPickerEvents_Event.OLEGiveFeedback { add { this.add_OLEGiveFeedback(value); } remove { this.remove_OLEGiveFeedback(value); } }
        event DDTPickerEvents_OLEStartDragEventHandler DDTPickerEvents_Event.OLEStartDrag { add { this.add_OLEStartDrag(value); } remove { this.remove_OLEStartDrag(value); } }
        /// <summary>
        /// The mouse and key events forward the same way. The add and remove of each event must
        /// stay paired with that event's own add_ and remove_ methods.
        /// </summary>
        event DDTPickerEvents_MouseUpEventHandler DDTPickerEvents_Event.MouseUp { add { this.add_MouseUp(value); } remove { this.remove_MouseUp(value); } }
        event DDTPickerEvents_MouseMoveEventHandler DDTPickerEvents_Event.MouseMove { add { this.add_MouseMove(value); } remove { this.remove_MouseMove(value); } }
        event DDTPickerEvents_MouseDownEventHandler DDTPickerEvents_Event.MouseDown { add { this.add_MouseDown(value); } remove { this.remove_MouseDown(value); } }
        event DDTPickerEvents_KeyPressEventHandler DDTPickerEvents_Event.KeyPress { add { this.add_KeyPress(value); } remove { this.remove_KeyPress(value); } }
        event DDTPickerEvents_KeyUpEventHandler DDTPickerEvents_Event.KeyUp { add { this.add_KeyUp(value); } remove { this.remove_KeyUp(value); } }
        event DDTPickerEvents_KeyDownEventHandler DDTPickerEvents_Event.KeyDown { add { this.add_KeyDown(value); } remove { this.remove_KeyDown(value); } }
        event DDTPickerEvents_DblClickEventHandler DDTPickerEvents_Event.DblClick { add { this.add_DblClick(value); } remove { this.remove_DblClick(value); } }
        event DDTPickerEvents_ClickEventHandler DDTPickerEvents_Event.Click { add { this.add_Click(value); } remove { this.remove_Click(value); } }
        /// <summary>
        /// FormatSize, Format, DropDown, CloseUp, Change and CallbackKeyDown are the picker's own
        /// events, and they forward exactly as the stock ones do.
        /// </summary>
        event DDTPickerEvents_FormatSizeEventHandler DDTPickerEvents_Event.FormatSize { add { this.add_FormatSize(value); } remove { this.remove_FormatSize(value); } }
        event DDTPickerEvents_FormatEventHandler DDTPickerEvents_Event.Format { add { this.add_Format(value); } remove { this.remove_Format(value); } }
        event DDTPickerEvents_DropDownEventHandler DDTPickerEvents_Event.DropDown { add { this.add_DropDown(value); } remove { this.remove_DropDown(value); } }
        event DDTPickerEvents_CloseUpEventHandler DDTPickerEvents_Event.CloseUp { add { this.add_CloseUp(value); } remove { this.remove_CloseUp(value); } }
        event DDTPickerEvents_ChangeEventHandler DDTPickerEvents_Event.Change { add { this.add_Change(value); } remove { this.remove_Change(value); } }
        /// <summary>
        /// This is the twentieth event. The list mirrors the pairs in __DTPicker in the same order,
        /// so a new interface event needs a line here as well as a new pair there.
        /// </summary>
        event DDTPickerEvents_CallbackKeyDownEventHandler DDTPickerEvents_Event.CallbackKeyDown { add { this.add_CallbackKeyDown(value); } remove { this.remove_CallbackKeyDown(value); } }
    }
}
