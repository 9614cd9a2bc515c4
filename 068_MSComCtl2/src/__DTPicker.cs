/*
 * Declares, for each of the picker's twenty events, an abstract add_ and remove_ method that takes
 * the event's handler delegate; DTPicker overrides them. Because these are plain methods and not
 * events, += cannot reach them. DTPicker.Events wires each member of DDTPickerEvents_Event to them
 * one by one, in the same order as the pairs here. Every event needs both halves of its pair.
 */
namespace MSComCtl2
{
    /// <summary>
    /// The control's default interface, written as an abstract class because DTPicker overrides
    /// its event accessors. It holds only those accessors.
    /// </summary>
    public abstract class __DTPicker
    {
        /// <summary>
        /// A class that overrides these methods cannot also declare an event with the same name and
        /// delegate type. That event's accessors would get the same names and signatures, which C#
        /// rejects.
        /// </summary>
        public abstract void add_OLEDragDrop(DDTPickerEvents_OLEDragDropEventHandler EventHandler);
        public abstract void remove_OLEDragDrop(DDTPickerEvents_OLEDragDropEventHandler EventHandler);

        /// <summary>
        /// Each pair takes exactly the delegate type of the matching DDTPickerEvents_Event event,
        /// or the forwarding accessor in DTPicker.Events would not compile.
        /// </summary>
        public abstract void add_OLEDragOver(DDTPickerEvents_OLEDragOverEventHandler EventHandler);
        public abstract void remove_OLEDragOver(DDTPickerEvents_OLEDragOverEventHandler EventHandler);

        public abstract void add_OLECompleteDrag(DDTPickerEvents_OLECompleteDragEventHandler EventHandler);
        public abstract void remove_OLECompleteDrag(DDTPickerEvents_OLECompleteDragEventHandler EventHandler);

        public abstract void add_OLESetData(DDTPickerEvents_OLESetDataEventHandler EventHandler);
        public abstract void remove_OLESetData(DDTPickerEvents_OLESetDataEventHandler EventHandler);

        public abstract void add_OLEGiveFeedback(DDTPickerEvents_OLEGiveFeedbackEventHandler EventHandler);
        public abstract void remove_OLEGiveFeedback(DDTPickerEvents_OLEGiveFeedbackEventHandler EventHandler);

        public abstract void add_OLEStartDrag(DDTPickerEvents_OLEStartDragEventHandler EventHandler);
        public abstract void remove_OLEStartDrag(DDTPickerEvents_OLEStartDragEventHandler EventHandler);

        public abstract void add_MouseUp(DDTPickerEvents_MouseUpEventHandler EventHandler);
        public abstract void remove_MouseUp(DDTPickerEvents_MouseUpEventHandler EventHandler);

        public abstract void add_MouseMove(DDTPickerEvents_MouseMoveEventHandler EventHandler);
        public abstract void remove_MouseMove(DDTPickerEvents_MouseMoveEventHandler EventHandler);

        public abstract void add_MouseDown(DDTPickerEvents_MouseDownEventHandler EventHandler);
        public abstract void remove_MouseDown(DDTPickerEvents_MouseDownEventHandler EventHandler);

        public abstract void add_KeyPress(DDTPickerEvents_KeyPressEventHandler EventHandler);
        public abstract void remove_KeyPress(DDTPickerEvents_KeyPressEventHandler EventHandler);

        public abstract void add_KeyUp(DDTPickerEvents_KeyUpEventHandler EventHandler);
        public abstract void remove_KeyUp(DDTPickerEvents_KeyUpEventHandler EventHandler);

        public abstract void add_KeyDown(DDTPickerEvents_KeyDownEventHandler EventHandler);
        public abstract void remove_KeyDown(DDTPickerEvents_KeyDownEventHandler EventHandler);

        public abstract void add_DblClick(DDTPickerEvents_DblClickEventHandler EventHandler);
        public abstract void remove_DblClick(DDTPickerEvents_DblClickEventHandler EventHandler);

        public abstract void add_Click(DDTPickerEvents_ClickEventHandler EventHandler);
        public abstract void remove_Click(DDTPickerEvents_ClickEventHandler EventHandler);

        /// <summary>
        /// FormatSize, Format and CallbackKeyDown are picker events that have no counterpart among
        /// the month-view events.
        /// </summary>
        public abstract void add_FormatSize(DDTPickerEvents_FormatSizeEventHandler EventHandler);
        public abstract void remove_FormatSize(DDTPickerEvents_FormatSizeEventHandler EventHandler);

        public abstract void add_Format(DDTPickerEvents_FormatEventHandler EventHandler);
        public abstract void remove_Format(DDTPickerEvents_FormatEventHandler EventHandler);

        public abstract void add_DropDown(DDTPickerEvents_DropDownEventHandler EventHandler);
        public abstract void remove_DropDown(DDTPickerEvents_DropDownEventHandler EventHandler);

        public abstract void add_CloseUp(DDTPickerEvents_CloseUpEventHandler EventHandler);
        public abstract void remove_CloseUp(DDTPickerEvents_CloseUpEventHandler EventHandler);

        public abstract void add_Change(DDTPickerEvents_ChangeEventHandler EventHandler);
        public abstract void remove_Change(DDTPickerEvents_ChangeEventHandler EventHandler);

        /// <summary>
        /// This is the last pair. A new event added to DDTPickerEvents_Event needs a pair here, an
        /// override in DTPicker and a forwarding line in DTPicker.Events.
        /// </summary>
        public abstract void add_CallbackKeyDown(DDTPickerEvents_CallbackKeyDownEventHandler EventHandler);
        public abstract void remove_CallbackKeyDown(DDTPickerEvents_CallbackKeyDownEventHandler EventHandler);
    }
}
