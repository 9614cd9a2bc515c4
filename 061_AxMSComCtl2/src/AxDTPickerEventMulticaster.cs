/*
 * Receives each date picker callback and forwards it through one of the parent wrapper's RaiseOn
 * methods, passing the parent, not this object, as sender. Every callback first builds an argument
 * object from its parameters and then raises the event. Where a parameter is ref or out, its value
 * is then copied back from that object, so the copy-back must stay after the raise. Callbacks
 * without arguments pass a new, empty EventArgs. The parent reference set in the constructor is
 * the only state, and every callback shares it.
 */
namespace AxMSComCtl2
{
    using System;

    /// <summary>
    /// Implements the date picker's event interface and turns each callback into an event raised
    /// on the parent wrapper.
    /// </summary>
    public class AxDTPickerEventMulticaster : MSComCtl2.DDTPickerEvents
    {
        private AxDTPicker parent;

        /// <summary>
        /// A null parent is not rejected here; the first callback then throws when it dereferences
        /// it.
        /// </summary>
        public AxDTPickerEventMulticaster(AxDTPicker parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// By-reference and out arguments are copied into an event object and read back after the
        /// handlers ran, so a handler can change what the control sees.
        /// </summary>
        public virtual void CallbackKeyDown(short keyCode, short shift, string callbackField, ref DateTime callbackDate)
        {
            // Only callbackDate can come back; keyCode, shift and callbackField are passed by
            // value, so handler changes to them are lost.
            DDTPickerEvents_CallbackKeyDownEvent e = new DDTPickerEvents_CallbackKeyDownEvent(keyCode, shift, callbackField, callbackDate);
            this.parent.RaiseOnCallbackKeyDown(this.parent, e);
            callbackDate = e.callbackDate;
        }

        public virtual void Change()
        {
            EventArgs e = new EventArgs();
            // The wrapper is the sender, so handlers see the wrapper rather than this multicaster.
            this.parent.RaiseOnChange(this.parent, e);
        }

        public virtual void CloseUp()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnCloseUp(this.parent, e);
        }

        public virtual void Click()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnClickEvent(this.parent, e);
        }

        public virtual void DropDown()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnDropDown(this.parent, e);
        }

        public virtual void DblClick()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnDblClick(this.parent, e);
        }

        public virtual void Format(string callbackField, out string formattedString)
        {
            // Only callbackField goes in. An out parameter must be assigned before returning, so
            // it takes e.formattedString whether or not any handler set it.
            DDTPickerEvents_FormatEvent e = new DDTPickerEvents_FormatEvent(callbackField);
            this.parent.RaiseOnFormatEvent(this.parent, e);
            formattedString = e.formattedString;
        }

        public virtual void FormatSize(string callbackField, out short size)
        {
            // Same pattern as Format: the value a handler writes into e.size becomes the out
            // value.
            DDTPickerEvents_FormatSizeEvent e = new DDTPickerEvents_FormatSizeEvent(callbackField);
            this.parent.RaiseOnFormatSize(this.parent, e);
            size = e.size;
        }

        public virtual void KeyDown(ref short keyCode, short shift)
        {
            // keyCode round-trips: a handler that sets e.keyCode to 0 makes the caller's keyCode
            // 0. Because shift is by value, it is not returned.
            DDTPickerEvents_KeyDownEvent e = new DDTPickerEvents_KeyDownEvent(keyCode, shift);
            this.parent.RaiseOnKeyDownEvent(this.parent, e);
            keyCode = e.keyCode;
        }

        public virtual void KeyUp(ref short keyCode, short shift)
        {
            DDTPickerEvents_KeyUpEvent e = new DDTPickerEvents_KeyUpEvent(keyCode, shift);
            this.parent.RaiseOnKeyUpEvent(this.parent, e);
            keyCode = e.keyCode;
        }

        /// <summary>
        /// As with KeyDown, e.keyAscii as the handlers leave it is written back to keyAscii.
        /// </summary>
        public virtual void KeyPress(ref short keyAscii)
        {
            DDTPickerEvents_KeyPressEvent e = new DDTPickerEvents_KeyPressEvent(keyAscii);
            this.parent.RaiseOnKeyPressEvent(this.parent, e);
            keyAscii = e.keyAscii;
        }

        /// <summary>
        /// Mouse arguments are passed by value, so handler changes to the event object are not
        /// returned to the control.
        /// </summary>
        public virtual void MouseDown(short button, short shift, int x, int y)
        {
            DDTPickerEvents_MouseDownEvent e = new DDTPickerEvents_MouseDownEvent(button, shift, x, y);
            this.parent.RaiseOnMouseDownEvent(this.parent, e);
        }

        public virtual void MouseMove(short button, short shift, int x, int y)
        {
            DDTPickerEvents_MouseMoveEvent e = new DDTPickerEvents_MouseMoveEvent(button, shift, x, y);
            this.parent.RaiseOnMouseMoveEvent(this.parent, e);
        }

        public virtual void MouseUp(short button, short shift, int x, int y)
        {
            DDTPickerEvents_MouseUpEvent e = new DDTPickerEvents_MouseUpEvent(button, shift, x, y);
            this.parent.RaiseOnMouseUpEvent(this.parent, e);
        }

        public virtual void OLECompleteDrag(ref int effect)
        {
            // effect is copied in and back, so a handler can change the effect reported to the
            // control.
            DDTPickerEvents_OLECompleteDragEvent e = new DDTPickerEvents_OLECompleteDragEvent(effect);
            this.parent.RaiseOnOLECompleteDrag(this.parent, e);
            effect = e.effect;
        }

        public virtual void OLEDragDrop(ref MSComCtl2.IVBDataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y)
        {
            // All six ref arguments round-trip, data included, so a handler can even replace the
            // data object itself.
            DDTPickerEvents_OLEDragDropEvent e = new DDTPickerEvents_OLEDragDropEvent(data, effect, button, shift, x, y);
            this.parent.RaiseOnOLEDragDrop(this.parent, e);
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        public virtual void OLEDragOver(ref MSComCtl2.IVBDataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y, ref short state)
        {
            // As with drop, plus state; all seven ref arguments are copied back after the raise.
            DDTPickerEvents_OLEDragOverEvent e = new DDTPickerEvents_OLEDragOverEvent(data, effect, button, shift, x, y, state);
            this.parent.RaiseOnOLEDragOver(this.parent, e);
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
            state = e.state;
        }

        public virtual void OLEGiveFeedback(ref int effect, ref bool defaultCursors)
        {
            // Both values are returned; a handler that sets e.defaultCursors to false changes the
            // caller's flag to false.
            DDTPickerEvents_OLEGiveFeedbackEvent e = new DDTPickerEvents_OLEGiveFeedbackEvent(effect, defaultCursors);
            this.parent.RaiseOnOLEGiveFeedback(this.parent, e);
            effect = e.effect;
            defaultCursors = e.defaultCursors;
        }

        public virtual void OLESetData(ref MSComCtl2.IVBDataObject data, ref short dataFormat)
        {
            // data and dataFormat are both read back, so a handler can supply a different object
            // or format.
            DDTPickerEvents_OLESetDataEvent e = new DDTPickerEvents_OLESetDataEvent(data, dataFormat);
            this.parent.RaiseOnOLESetData(this.parent, e);
            data = e.data;
            dataFormat = e.dataFormat;
        }

        public virtual void OLEStartDrag(ref MSComCtl2.IVBDataObject data, ref int allowedEffects)
        {
            // data and allowedEffects round-trip; a handler narrowing e.allowedEffects changes
            // what the caller receives.
            DDTPickerEvents_OLEStartDragEvent e = new DDTPickerEvents_OLEStartDragEvent(data, allowedEffects);
            this.parent.RaiseOnOLEStartDrag(this.parent, e);
            data = e.data;
            allowedEffects = e.allowedEffects;
        }
    }
}
