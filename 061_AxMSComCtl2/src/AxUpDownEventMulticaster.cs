/*
 * Acts as the COM sink for the up-down control's DUpDownEvents and relays each event to the owning
 * AxUpDown. Each method packs its arguments into an event object and calls the matching RaiseOn
 * method, passing the parent as sender so handlers see the control rather than this sink. For OLE
 * events it then copies the object's fields back into the ref parameters, so changes made by
 * handlers return to the control.
 */
namespace AxMSComCtl2
{
    using System;

    public class AxUpDownEventMulticaster : MSComCtl2.DUpDownEvents
    {
        /// <summary>
        /// Owner whose events are raised; it is set once in the constructor.
        /// </summary>
        private AxUpDown parent;

        public AxUpDownEventMulticaster(AxUpDown parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// The copy-back must come after the raise. For example, if effect arrives as 3 and a
        /// handler sets e.effect to 0, the control receives 0 through the ref parameter. Without
        /// these assignments, changes made by handlers would be dropped.
        /// </summary>
        public virtual void OLEDragDrop(ref MSComCtl2.IVBDataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y)
        {
            DUpDownEvents_OLEDragDropEvent e = new DUpDownEvents_OLEDragDropEvent(data, effect, button, shift, x, y);
            this.parent.RaiseOnOLEDragDrop(this.parent, e);
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        /// <summary>
        /// Same pattern as OLEDragDrop, with the extra state argument also written back.
        /// </summary>
        public virtual void OLEDragOver(ref MSComCtl2.IVBDataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y, ref short state)
        {
            DUpDownEvents_OLEDragOverEvent e = new DUpDownEvents_OLEDragOverEvent(data, effect, button, shift, x, y, state);
            this.parent.RaiseOnOLEDragOver(this.parent, e);
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
            state = e.state;
        }

        public virtual void OLECompleteDrag(ref int effect)
        {
            DUpDownEvents_OLECompleteDragEvent e = new DUpDownEvents_OLECompleteDragEvent(effect);
            this.parent.RaiseOnOLECompleteDrag(this.parent, e);
            effect = e.effect;
        }

        public virtual void OLESetData(ref MSComCtl2.IVBDataObject data, ref short dataFormat)
        {
            DUpDownEvents_OLESetDataEvent e = new DUpDownEvents_OLESetDataEvent(data, dataFormat);
            this.parent.RaiseOnOLESetData(this.parent, e);
            data = e.data;
            dataFormat = e.dataFormat;
        }

        /// <summary>
        /// For example, if defaultCursors comes in true and a handler sets it to false, false is
        /// what the control gets back.
        /// </summary>
        public virtual void OLEGiveFeedback(ref int effect, ref bool defaultCursors)
        {
            DUpDownEvents_OLEGiveFeedbackEvent e = new DUpDownEvents_OLEGiveFeedbackEvent(effect, defaultCursors);
            this.parent.RaiseOnOLEGiveFeedback(this.parent, e);
            effect = e.effect;
            defaultCursors = e.defaultCursors;
        }

        public virtual void OLEStartDrag(ref MSComCtl2.IVBDataObject data, ref int allowedEffects)
        {
            DUpDownEvents_OLEStartDragEvent e = new DUpDownEvents_OLEStartDragEvent(data, allowedEffects);
            this.parent.RaiseOnOLEStartDrag(this.parent, e);
            data = e.data;
            allowedEffects = e.allowedEffects;
        }

        /// <summary>
        /// Mouse arguments arrive by value, so nothing is written back and any change a handler
        /// makes to e is lost.
        /// </summary>
        public virtual void MouseUp(short button, short shift, int x, int y)
        {
            DUpDownEvents_MouseUpEvent e = new DUpDownEvents_MouseUpEvent(button, shift, x, y);
            this.parent.RaiseOnMouseUpEvent(this.parent, e);
        }

        public virtual void MouseMove(short button, short shift, int x, int y)
        {
            DUpDownEvents_MouseMoveEvent e = new DUpDownEvents_MouseMoveEvent(button, shift, x, y);
            this.parent.RaiseOnMouseMoveEvent(this.parent, e);
        }

        public virtual void MouseDown(short button, short shift, int x, int y)
        {
            DUpDownEvents_MouseDownEvent e = new DUpDownEvents_MouseDownEvent(button, shift, x, y);
            this.parent.RaiseOnMouseDownEvent(this.parent, e);
        }

        /// <summary>
        /// UpClick, DownClick and Change carry no arguments, so a new empty EventArgs is created
        /// for each call.
        /// </summary>
        public virtual void UpClick()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnUpClick(this.parent, e);
        }

        public virtual void DownClick()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnDownClick(this.parent, e);
        }

        public virtual void Change()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnChange(this.parent, e);
        }
    }
}
