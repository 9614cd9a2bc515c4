/*
 * Wraps an up-down ActiveX control as a Windows Forms control, where the class ID passed to the
 * base constructor picks the control to create. AxHost calls AttachInterfaces to get the control's
 * IUpDown interface into ocx. It then calls CreateSink to connect an AxUpDownEventMulticaster to
 * the control's DUpDownEvents connection point, and DetachSink later breaks that link. The
 * multicaster turns each COM event into a call to one of the internal RaiseOn methods, and those
 * methods invoke the delegates that the public events collect. Properties and methods forward
 * straight to ocx, so every member except Enabled needs the interface to be attached first.
 */
namespace AxMSComCtl2
{
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    /// <summary>
    /// DefaultEvent and DefaultProperty make the designer offer Change and Value first, for example
    /// when the control is double-clicked. ClsidAttribute repeats the class ID that the constructor
    /// hands to AxHost.
    /// </summary>
    [DesignTimeVisible(true), DefaultEvent("Change"), AxHost.ClsidAttribute("{603c7e80-87c2-11d1-8be3-0000f8754da1}"), DefaultProperty("Value")]
    public class AxUpDown : AxHost
    {
        /// <summary>
        /// Typed interface to the hosted control. It stays null until AttachInterfaces succeeds,
        /// and stays null if GetOcx or the cast throws, because that exception is swallowed.
        /// </summary>
        private MSComCtl2.IUpDown ocx;
        /// <summary>
        /// Sink object registered on the control's connection point. It holds a back reference to
        /// this instance and calls the RaiseOn methods.
        /// </summary>
        private AxUpDownEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection handle created in CreateSink and kept so DetachSink can disconnect the sink
        /// again.
        /// </summary>
        private ConnectionPointCookie cookie;
        /// <summary>
        /// Each handler field holds the combined delegate list for one public event. It is null
        /// while nothing is subscribed, and the RaiseOn methods test for exactly that before
        /// invoking.
        /// </summary>
        private DUpDownEvents_OLEDragDropEventHandler oleDragDropHandler;
        private DUpDownEvents_OLEDragOverEventHandler oleDragOverHandler;
        private DUpDownEvents_OLECompleteDragEventHandler oleCompleteDragHandler;
        private DUpDownEvents_OLESetDataEventHandler oleSetDataHandler;
        private DUpDownEvents_OLEGiveFeedbackEventHandler oleGiveFeedbackHandler;
        private DUpDownEvents_OLEStartDragEventHandler oleStartDragHandler;
        private DUpDownEvents_MouseUpEventHandler mouseUpHandler;
        private DUpDownEvents_MouseMoveEventHandler mouseMoveHandler;
        private DUpDownEvents_MouseDownEventHandler mouseDownHandler;
        private EventHandler upClickHandler;
        private EventHandler downClickHandler;
        private EventHandler changeHandler;

        /// <summary>
        /// Passes the class ID, without braces, to AxHost, which uses it to create the ActiveX
        /// control.
        /// </summary>
        public AxUpDown() : base("603c7e80-87c2-11d1-8be3-0000f8754da1")
        {
        }

        /// <summary>
        /// Each event has explicit accessors that combine into or remove from its own private
        /// field. Synchronized locks on this instance, so two threads subscribing at once cannot
        /// overwrite each other's update. Removing a delegate that was never added leaves the field
        /// unchanged, and removing the last one sets it back to null.
        /// </summary>
        public event DUpDownEvents_OLEDragDropEventHandler OLEDragDrop
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.oleDragDropHandler = (DUpDownEvents_OLEDragDropEventHandler) Delegate.Combine(this.oleDragDropHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.oleDragDropHandler = (DUpDownEvents_OLEDragDropEventHandler) Delegate.Remove(this.oleDragDropHandler, value);
            }
        }

        public event DUpDownEvents_OLEDragOverEventHandler OLEDragOver
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.oleDragOverHandler = (DUpDownEvents_OLEDragOverEventHandler) Delegate.Combine(this.oleDragOverHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.oleDragOverHandler = (DUpDownEvents_OLEDragOverEventHandler) Delegate.Remove(this.oleDragOverHandler, value);
            }
        }

        public event DUpDownEvents_OLECompleteDragEventHandler OLECompleteDrag
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.oleCompleteDragHandler = (DUpDownEvents_OLECompleteDragEventHandler) Delegate.Combine(this.oleCompleteDragHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.oleCompleteDragHandler = (DUpDownEvents_OLECompleteDragEventHandler) Delegate.Remove(this.oleCompleteDragHandler, value);
            }
        }

        public event DUpDownEvents_OLESetDataEventHandler OLESetData
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.oleSetDataHandler = (DUpDownEvents_OLESetDataEventHandler) Delegate.Combine(this.oleSetDataHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.oleSetDataHandler = (DUpDownEvents_OLESetDataEventHandler) Delegate.Remove(this.oleSetDataHandler, value);
            }
        }

        public event DUpDownEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.oleGiveFeedbackHandler = (DUpDownEvents_OLEGiveFeedbackEventHandler) Delegate.Combine(this.oleGiveFeedbackHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.oleGiveFeedbackHandler = (DUpDownEvents_OLEGiveFeedbackEventHandler) Delegate.Remove(this.oleGiveFeedbackHandler, value);
            }
        }

        public event DUpDownEvents_OLEStartDragEventHandler OLEStartDrag
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.oleStartDragHandler = (DUpDownEvents_OLEStartDragEventHandler) Delegate.Combine(this.oleStartDragHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.oleStartDragHandler = (DUpDownEvents_OLEStartDragEventHandler) Delegate.Remove(this.oleStartDragHandler, value);
            }
        }

        /// <summary>
        /// Named with an Event suffix so it does not hide the MouseUp event inherited from Control.
        /// It carries the control's own COM arguments rather than MouseEventArgs; MouseMoveEvent
        /// and MouseDownEvent follow the same pattern.
        /// </summary>
        public event DUpDownEvents_MouseUpEventHandler MouseUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.mouseUpHandler = (DUpDownEvents_MouseUpEventHandler) Delegate.Combine(this.mouseUpHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.mouseUpHandler = (DUpDownEvents_MouseUpEventHandler) Delegate.Remove(this.mouseUpHandler, value);
            }
        }

        public event DUpDownEvents_MouseMoveEventHandler MouseMoveEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.mouseMoveHandler = (DUpDownEvents_MouseMoveEventHandler) Delegate.Combine(this.mouseMoveHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.mouseMoveHandler = (DUpDownEvents_MouseMoveEventHandler) Delegate.Remove(this.mouseMoveHandler, value);
            }
        }

        public event DUpDownEvents_MouseDownEventHandler MouseDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.mouseDownHandler = (DUpDownEvents_MouseDownEventHandler) Delegate.Combine(this.mouseDownHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.mouseDownHandler = (DUpDownEvents_MouseDownEventHandler) Delegate.Remove(this.mouseDownHandler, value);
            }
        }

        /// <summary>
        /// UpClick, DownClick and Change receive only an empty EventArgs from the multicaster, so
        /// handlers must read Value or other properties to learn the new state.
        /// </summary>
        public event EventHandler UpClick
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.upClickHandler = (EventHandler) Delegate.Combine(this.upClickHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.upClickHandler = (EventHandler) Delegate.Remove(this.upClickHandler, value);
            }
        }

        public event EventHandler DownClick
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.downClickHandler = (EventHandler) Delegate.Combine(this.downClickHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.downClickHandler = (EventHandler) Delegate.Remove(this.downClickHandler, value);
            }
        }

        public event EventHandler Change
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.changeHandler = (EventHandler) Delegate.Combine(this.changeHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.changeHandler = (EventHandler) Delegate.Remove(this.changeHandler, value);
            }
        }

        /// <summary>
        /// Hidden from the property grid and, like the other forwarded properties, left out of
        /// designer-generated code, because its value is held by the ActiveX control. Get and set
        /// go straight to ocx with no null check, so this must not be used before AttachInterfaces
        /// has run.
        /// </summary>
        [Browsable(false), DispId(1), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short Acceleration
        {
            get
            {
                return this.ocx.Acceleration;
            }
            set
            {
                this.ocx.Acceleration = value;
            }
        }

        [DispId(2), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual MSComCtl2.AlignmentConstants Alignment
        {
            get
            {
                return this.ocx.Alignment;
            }
            set
            {
                this.ocx.Alignment = value;
            }
        }

        [DispId(3), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AutoBuddy
        {
            get
            {
                return this.ocx.AutoBuddy;
            }
            set
            {
                this.ocx.AutoBuddy = value;
            }
        }

        /// <summary>
        /// Typed as object and passed to the control unchanged; the wrapper does no conversion of a
        /// Windows Forms control into anything the ActiveX control expects.
        /// </summary>
        [DispId(4), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual object BuddyControl
        {
            get
            {
                return this.ocx.BuddyControl;
            }
            set
            {
                this.ocx.BuddyControl = value;
            }
        }

        [DispId(11), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual object BuddyProperty
        {
            get
            {
                return this.ocx.BuddyProperty;
            }
            set
            {
                this.ocx.BuddyProperty = value;
            }
        }

        /// <summary>
        /// Unlike the other properties, this one works before the control exists. The getter falls
        /// back to the Windows Forms value while ocx is null or AxHost reports its properties as
        /// not yet valid.
        /// </summary>
        [DispId(-514), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(true)]
        public override bool Enabled
        {
            get
            {
                if ((this.ocx == null) || !base.PropsValid())
                {
                    return base.Enabled;
                }
                return this.ocx.Enabled;
            }
            set
            {
                // The base value is set first and unconditionally, so the setting is kept even
                // when no control is attached. It is pushed to ocx only if the interface is
                // present.
                base.Enabled = value;
                if (this.ocx != null)
                {
                    this.ocx.Enabled = value;
                }
            }
        }

        [DispId(5), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Increment
        {
            get
            {
                return this.ocx.Increment;
            }
            set
            {
                this.ocx.Increment = value;
            }
        }

        /// <summary>
        /// Max and Min, like Increment and Value, are passed through unchecked; any range or
        /// ordering rule is left to the control, not enforced in this wrapper.
        /// </summary>
        [DispId(6), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Max
        {
            get
            {
                return this.ocx.Max;
            }
            set
            {
                this.ocx.Max = value;
            }
        }

        [DispId(7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Min
        {
            get
            {
                return this.ocx.Min;
            }
            set
            {
                this.ocx.Min = value;
            }
        }

        [DispId(8), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual MSComCtl2.OrientationConstants Orientation
        {
            get
            {
                return this.ocx.Orientation;
            }
            set
            {
                this.ocx.Orientation = value;
            }
        }

        [DispId(9), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool SyncBuddy
        {
            get
            {
                return this.ocx.SyncBuddy;
            }
            set
            {
                this.ocx.SyncBuddy = value;
            }
        }

        [DispId(10), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Wrap
        {
            get
            {
                return this.ocx.Wrap;
            }
            set
            {
                this.ocx.Wrap = value;
            }
        }

        [DispId(1551), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual MSComCtl2.OLEDropConstants OLEDropMode
        {
            get
            {
                return this.ocx.OLEDropMode;
            }
            set
            {
                this.ocx.OLEDropMode = value;
            }
        }

        /// <summary>
        /// Dispatch ID 0 marks Value as the COM default member, which matches DefaultProperty on
        /// the class.
        /// </summary>
        [DispId(0), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Value
        {
            get
            {
                return this.ocx.Value;
            }
            set
            {
                this.ocx.Value = value;
            }
        }

        /// <summary>
        /// Read-only. The handle comes from the control as a plain int, not as an IntPtr.
        /// </summary>
        [DispId(-515), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("System.Int32"), Browsable(false)]
        public virtual int hWnd
        {
            get
            {
                return this.ocx.hWnd;
            }
        }

        /// <summary>
        /// Shows the control's own about dialog; it needs ocx to be attached.
        /// </summary>
        public virtual void AboutBox()
        {
            this.ocx.AboutBox();
        }

        /// <summary>
        /// AxHost calls this once the ActiveX object exists. Any failure from GetOcx or the cast is
        /// swallowed and ocx stays null, so the failure only shows later, at the first property or
        /// method that uses ocx.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = (MSComCtl2.IUpDown) this.GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Builds the multicaster and registers it on the control's DUpDownEvents connection point.
        /// Because the cookie connects to ocx, this depends on AttachInterfaces having already set
        /// it. If anything throws, the exception is swallowed and the control runs with no events
        /// reaching this wrapper.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxUpDownEventMulticaster(this);
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(MSComCtl2.DUpDownEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Breaks the event connection made by CreateSink. Any exception, including one from a
        /// cookie that was never created, is ignored so that teardown carries on.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Asks the control to start an OLE drag operation; it needs ocx to be attached.
        /// </summary>
        public virtual void OLEDrag()
        {
            this.ocx.OLEDrag();
        }

        /// <summary>
        /// Each RaiseOn method is called by the multicaster with this control as sender. It invokes
        /// the subscribed delegates in the order they were added and does nothing when the field is
        /// null.
        /// </summary>
        internal void RaiseOnChange(object sender, EventArgs e)
        {
            if (this.changeHandler != null)
            {
                this.changeHandler(sender, e);
            }
        }

        internal void RaiseOnDownClick(object sender, EventArgs e)
        {
            if (this.downClickHandler != null)
            {
                this.downClickHandler(sender, e);
            }
        }

        /// <summary>
        /// Mouse argument objects are not read back afterwards, so a handler that changes their
        /// fields has no effect on the control.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, DUpDownEvents_MouseDownEvent e)
        {
            if (this.mouseDownHandler != null)
            {
                this.mouseDownHandler(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, DUpDownEvents_MouseMoveEvent e)
        {
            if (this.mouseMoveHandler != null)
            {
                this.mouseMoveHandler(sender, e);
            }
        }

        internal void RaiseOnMouseUpEvent(object sender, DUpDownEvents_MouseUpEvent e)
        {
            if (this.mouseUpHandler != null)
            {
                this.mouseUpHandler(sender, e);
            }
        }

        /// <summary>
        /// For the OLE events the argument object is a shared reference. Any field a handler
        /// changes is seen by the multicaster after this returns, and the multicaster copies it
        /// back to the control.
        /// </summary>
        internal void RaiseOnOLECompleteDrag(object sender, DUpDownEvents_OLECompleteDragEvent e)
        {
            if (this.oleCompleteDragHandler != null)
            {
                this.oleCompleteDragHandler(sender, e);
            }
        }

        internal void RaiseOnOLEDragDrop(object sender, DUpDownEvents_OLEDragDropEvent e)
        {
            if (this.oleDragDropHandler != null)
            {
                this.oleDragDropHandler(sender, e);
            }
        }

        internal void RaiseOnOLEDragOver(object sender, DUpDownEvents_OLEDragOverEvent e)
        {
            if (this.oleDragOverHandler != null)
            {
                this.oleDragOverHandler(sender, e);
            }
        }

        internal void RaiseOnOLEGiveFeedback(object sender, DUpDownEvents_OLEGiveFeedbackEvent e)
        {
            if (this.oleGiveFeedbackHandler != null)
            {
                this.oleGiveFeedbackHandler(sender, e);
            }
        }

        internal void RaiseOnOLEStartDrag(object sender, DUpDownEvents_OLEStartDragEvent e)
        {
            if (this.oleStartDragHandler != null)
            {
                this.oleStartDragHandler(sender, e);
            }
        }

        internal void RaiseOnOLESetData(object sender, DUpDownEvents_OLESetDataEvent e)
        {
            if (this.oleSetDataHandler != null)
            {
                this.oleSetDataHandler(sender, e);
            }
        }

        internal void RaiseOnUpClick(object sender, EventArgs e)
        {
            if (this.upClickHandler != null)
            {
                this.upClickHandler(sender, e);
            }
        }

    }
}
