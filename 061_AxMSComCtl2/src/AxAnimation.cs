/*
 * Wraps an ActiveX animation control, found by its class ID, as a Windows Forms control through
 * AxHost. AxHost calls AttachInterfaces to store the control's IAnimation interface in ocx. It
 * then calls CreateSink to connect an AxAnimationEventMulticaster to the control's
 * DAnimationEvents connection point, and DetachSink to disconnect it. Properties and methods
 * forward straight to ocx. COM event callbacks reach the multicaster, which packs their arguments
 * into event objects and raises the matching .NET event through the parent's internal RaiseOn
 * methods. For ref arguments it then copies the handler's values back to the control.
 */
namespace AxMSComCtl2
{

    using System;
    using System.Runtime.InteropServices;
    using System.Drawing;
    using System.Windows.Forms;
    
    /// <summary>
    /// The class ID in this attribute and the string passed to the base constructor are the same
    /// value; both must name the same control.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{b09de715-87c1-11d1-8be3-0000f8754da1}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxAnimation : System.Windows.Forms.AxHost
    {
    
        /// <summary>
        /// Stays null until AttachInterfaces succeeds, and stays null if its cast fails because
        /// that exception is swallowed; members that dereference it without a check throw
        /// NullReferenceException in that state.
        /// </summary>
        private MSComCtl2.IAnimation ocx;
        
        /// <summary>
        /// Created in CreateSink and holds a back-reference to this control so COM callbacks can
        /// reach the RaiseOn methods.
        /// </summary>
        private AxAnimationEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Represents the live event connection; it is null if CreateSink failed, in which case
        /// DetachSink's Disconnect call throws and the empty catch absorbs it.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        
        public AxAnimation() : 
                base("b09de715-87c1-11d1-8be3-0000f8754da1")
        {
        }

        /// <summary>
        /// Hidden serialization keeps the designer from writing this value into generated code; the
        /// getter and setter use ocx with no null check.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual bool AutoPlay
        {
            get
            {
                return ocx.AutoPlay;
            }
            set
            {
                ocx.AutoPlay = value;
            }
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual MSComCtl2.BackStyleConstants BackStyle
        {
            get
            {
                return ocx.BackStyle;
            }
            set
            {
                ocx.BackStyle = value;
            }
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool Center
        {
            get
            {
                return ocx.Center;
            }
            set
            {
                ocx.Center = value;
            }
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(-514)]
        [System.ComponentModel.BrowsableAttribute(true)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public override bool Enabled
        {
            // Reads from the control only when ocx is attached and PropsValid returns true;
            // otherwise it falls back to the value kept by the host.
            get
            {
                if ((this.ocx != null)
                            && (this.PropsValid() == true))
                {
                    return this.ocx.Enabled;
                }
                else
                {
                    return base.Enabled;
                }
            }
            // The base value is set first so the host keeps it even while ocx is null; it is then
            // pushed to the control only if attached.
            set
            {
                base.Enabled = value;
                if ((this.ocx != null))
                {
                    this.ocx.Enabled = value;
                }
            }
        }
        
        /// <summary>
        /// Read-only and forwarded, so reading it before the control is attached throws.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-515)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int hWnd
        {
            get
            {
                return ocx.hWnd;
            }
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(-501)]
        [System.ComponentModel.BrowsableAttribute(true)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public override System.Drawing.Color BackColor
        {
            // The control stores an OLE color, which GetColorFromOleColor converts to a Color;
            // without an attached control with valid properties, the host's own BackColor is
            // returned.
            get
            {
                if ((this.ocx != null)
                            && (this.PropsValid() == true))
                {
                    return System.Windows.Forms.AxHost.GetColorFromOleColor(this.ocx.BackColor);
                }
                else
                {
                    return base.BackColor;
                }
            }
            // Same order as Enabled: the host value is stored first, then converted with
            // GetOleColorFromColor and sent to the control if attached.
            set
            {
                base.BackColor = value;
                if ((this.ocx != null))
                {
                    this.ocx.BackColor = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
                }
            }
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1551)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual MSComCtl2.OLEDropConstants OLEDropMode
        {
            get
            {
                return ocx.OLEDropMode;
            }
            set
            {
                ocx.OLEDropMode = value;
            }
        }
        
        /// <summary>
        /// Each event here is raised only through the matching internal RaiseOn method, which the
        /// multicaster calls with this control as sender.
        /// </summary>
        public event DAnimationEvents_OLEDragDropEventHandler OLEDragDrop;

        public event DAnimationEvents_OLEDragOverEventHandler OLEDragOver;

        public event DAnimationEvents_OLECompleteDragEventHandler OLECompleteDrag;

        public event DAnimationEvents_OLESetDataEventHandler OLESetData;

        public event DAnimationEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;

        public event DAnimationEvents_OLEStartDragEventHandler OLEStartDrag;

        /// <summary>
        /// These are separate members from Control's inherited MouseUp, MouseMove, MouseDown and
        /// Click events; the sink path shown raises only these suffixed ones.
        /// </summary>
        public event DAnimationEvents_MouseUpEventHandler MouseUpEvent;

        public event DAnimationEvents_MouseMoveEventHandler MouseMoveEvent;

        public event DAnimationEvents_MouseDownEventHandler MouseDownEvent;

        /// <summary>
        /// DblClick and ClickEvent carry no data, so the multicaster passes a new empty EventArgs
        /// each time.
        /// </summary>
        public event System.EventHandler DblClick;

        public event System.EventHandler ClickEvent;

        public virtual void OLEDrag()
        {
            ocx.OLEDrag();
        }
        
        public virtual void AboutBox()
        {
            ocx.AboutBox();
        }
        
        public virtual void Stop()
        {
            ocx.Stop();
        }
        
        /// <summary>
        /// Each argument goes to the control unchanged as an object, so how omitted or null values
        /// are read is up to the control.
        /// </summary>
        public virtual void Play([System.Runtime.InteropServices.OptionalAttribute()] object varRepeatCount, [System.Runtime.InteropServices.OptionalAttribute()] object varStartFrame, [System.Runtime.InteropServices.OptionalAttribute()] object varEndFrame)
        {
            ocx.Play(varRepeatCount, varStartFrame, varEndFrame);
        }
        
        public virtual void Open(string bstrFilename)
        {
            ocx.Open(bstrFilename);
        }
        
        public virtual void Close()
        {
            ocx.Close();
        }

        /// <summary>
        /// The multicaster must exist before the cookie, since the cookie registers it with the
        /// control; any failure is swallowed, leaving the control usable but with no events raised.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxMSComCtl2.AxAnimationEventMulticaster(this);
                // Uses ocx, so it depends on AttachInterfaces having run first; if ocx is null the
                // cookie constructor throws and the catch absorbs it.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(MSComCtl2.DAnimationEvents));
            }
            catch (System.Exception)
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }

        protected override void AttachInterfaces()
        {
            try
            {
                // If the object returned by GetOcx does not implement IAnimation, the cast
                // exception is swallowed and ocx remains null.
                this.ocx = ((MSComCtl2.IAnimation)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// With no subscribers the event is dropped, so the multicaster copies back the fields
        /// unchanged and the control sees its original values.
        /// </summary>
        internal void RaiseOnOLEDragDrop(object sender, DAnimationEvents_OLEDragDropEvent e)
        {
            if ((this.OLEDragDrop != null))
            {
                this.OLEDragDrop(sender, e);
            }
        }

        internal void RaiseOnOLEDragOver(object sender, DAnimationEvents_OLEDragOverEvent e)
        {
            if ((this.OLEDragOver != null))
            {
                this.OLEDragOver(sender, e);
            }
        }

        internal void RaiseOnOLECompleteDrag(object sender, DAnimationEvents_OLECompleteDragEvent e)
        {
            if ((this.OLECompleteDrag != null))
            {
                this.OLECompleteDrag(sender, e);
            }
        }

        internal void RaiseOnOLESetData(object sender, DAnimationEvents_OLESetDataEvent e)
        {
            if ((this.OLESetData != null))
            {
                this.OLESetData(sender, e);
            }
        }

        internal void RaiseOnOLEGiveFeedback(object sender, DAnimationEvents_OLEGiveFeedbackEvent e)
        {
            if ((this.OLEGiveFeedback != null))
            {
                this.OLEGiveFeedback(sender, e);
            }
        }

        internal void RaiseOnOLEStartDrag(object sender, DAnimationEvents_OLEStartDragEvent e)
        {
            if ((this.OLEStartDrag != null))
            {
                this.OLEStartDrag(sender, e);
            }
        }

        internal void RaiseOnMouseUpEvent(object sender, DAnimationEvents_MouseUpEvent e)
        {
            if ((this.MouseUpEvent != null))
            {
                this.MouseUpEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, DAnimationEvents_MouseMoveEvent e)
        {
            if ((this.MouseMoveEvent != null))
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, DAnimationEvents_MouseDownEvent e)
        {
            if ((this.MouseDownEvent != null))
            {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnDblClick(object sender, System.EventArgs e)
        {
            if ((this.DblClick != null))
            {
                this.DblClick(sender, e);
            }
        }

        internal void RaiseOnClickEvent(object sender, System.EventArgs e)
        {
            if ((this.ClickEvent != null))
            {
                this.ClickEvent(sender, e);
            }
        }
    }
    
    /// <summary>
    /// Event argument classes expose public mutable fields so a handler can change them; the
    /// multicaster copies them back into the control's ref parameters. For example, a handler that
    /// sets effect to 0 makes the control receive 0.
    /// </summary>
    public class DAnimationEvents_OLECompleteDragEvent
    {
        
        public int effect;
        
        public DAnimationEvents_OLECompleteDragEvent(int effect)
        {
            this.effect = effect;
        }
    }
    
    public class DAnimationEvents_OLESetDataEvent
    {
        
        /// <summary>
        /// Holds the data object the control passed in; a handler may replace it, and the
        /// replacement is written back to the control.
        /// </summary>
        public MSComCtl2.IVBDataObject data;
        
        public short dataFormat;
        
        public DAnimationEvents_OLESetDataEvent(MSComCtl2.IVBDataObject data, short dataFormat)
        {
            this.data = data;
            this.dataFormat = dataFormat;
        }
    }
    
    /// <summary>
    /// Both fields are written back after handlers run, so a handler can change the effect or turn
    /// the default cursors off.
    /// </summary>
    public class DAnimationEvents_OLEGiveFeedbackEvent
    {
        
        public int effect;
        
        public bool defaultCursors;
        
        public DAnimationEvents_OLEGiveFeedbackEvent(int effect, bool defaultCursors)
        {
            this.effect = effect;
            this.defaultCursors = defaultCursors;
        }
    }
    
    /// <summary>
    /// The handler can narrow or change allowedEffects before the drag starts; the new value
    /// returns to the control through the ref parameter.
    /// </summary>
    public class DAnimationEvents_OLEStartDragEvent
    {
        
        public MSComCtl2.IVBDataObject data;
        
        public int allowedEffects;
        
        public DAnimationEvents_OLEStartDragEvent(MSComCtl2.IVBDataObject data, int allowedEffects)
        {
            this.data = data;
            this.allowedEffects = allowedEffects;
        }
    }
    
    /// <summary>
    /// Implements the control's COM event interface; the control calls these methods through the
    /// connection point set up in AxAnimation.CreateSink.
    /// </summary>
    public class AxAnimationEventMulticaster : MSComCtl2.DAnimationEvents
    {
        
        /// <summary>
        /// Every callback forwards to this control and passes it as the event sender, not the
        /// multicaster.
        /// </summary>
        private AxMSComCtl2.AxAnimation parent;
        
        public AxAnimationEventMulticaster(AxMSComCtl2.AxAnimation parent)
        {
            this.parent = parent;
        }
        
        /// <summary>
        /// Copies the six ref arguments into an event object and raises the event, with all
        /// handlers running synchronously. It then writes every field back, so changes made by a
        /// handler reach the control when this method returns.
        /// </summary>
        public virtual void OLEDragDrop(ref MSComCtl2.IVBDataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y)
        {
            AxMSComCtl2.DAnimationEvents_OLEDragDropEvent e = new AxMSComCtl2.DAnimationEvents_OLEDragDropEvent(data, effect, button, shift, x, y);
            this.parent.RaiseOnOLEDragDrop(this.parent, e);
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }
        
        /// <summary>
        /// Same round trip as OLEDragDrop, with the extra state argument also copied in and back
        /// out.
        /// </summary>
        public virtual void OLEDragOver(ref MSComCtl2.IVBDataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y, ref short state)
        {
            AxMSComCtl2.DAnimationEvents_OLEDragOverEvent e = new AxMSComCtl2.DAnimationEvents_OLEDragOverEvent(data, effect, button, shift, x, y, state);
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
        /// Only effect is carried, and it is written back after handlers run.
        /// </summary>
        public virtual void OLECompleteDrag(ref int effect)
        {
            AxMSComCtl2.DAnimationEvents_OLECompleteDragEvent e = new AxMSComCtl2.DAnimationEvents_OLECompleteDragEvent(effect);
            this.parent.RaiseOnOLECompleteDrag(this.parent, e);
            effect = e.effect;
        }
        
        /// <summary>
        /// Both data and dataFormat are copied back, so a handler can supply different data or a
        /// different format to the control.
        /// </summary>
        public virtual void OLESetData(ref MSComCtl2.IVBDataObject data, ref short dataFormat)
        {
            AxMSComCtl2.DAnimationEvents_OLESetDataEvent e = new AxMSComCtl2.DAnimationEvents_OLESetDataEvent(data, dataFormat);
            this.parent.RaiseOnOLESetData(this.parent, e);
            data = e.data;
            dataFormat = e.dataFormat;
        }
        
        public virtual void OLEGiveFeedback(ref int effect, ref bool defaultCursors)
        {
            AxMSComCtl2.DAnimationEvents_OLEGiveFeedbackEvent e = new AxMSComCtl2.DAnimationEvents_OLEGiveFeedbackEvent(effect, defaultCursors);
            this.parent.RaiseOnOLEGiveFeedback(this.parent, e);
            effect = e.effect;
            defaultCursors = e.defaultCursors;
        }
        
        public virtual void OLEStartDrag(ref MSComCtl2.IVBDataObject data, ref int allowedEffects)
        {
            AxMSComCtl2.DAnimationEvents_OLEStartDragEvent e = new AxMSComCtl2.DAnimationEvents_OLEStartDragEvent(data, allowedEffects);
            this.parent.RaiseOnOLEStartDrag(this.parent, e);
            data = e.data;
            allowedEffects = e.allowedEffects;
        }
        
        /// <summary>
        /// The mouse arguments are passed by value, so nothing is copied back; changes a handler
        /// makes to the event object do not reach the control.
        /// </summary>
        public virtual void MouseUp(short button, short shift, int x, int y)
        {
            AxMSComCtl2.DAnimationEvents_MouseUpEvent e = new AxMSComCtl2.DAnimationEvents_MouseUpEvent(button, shift, x, y);
            this.parent.RaiseOnMouseUpEvent(this.parent, e);
        }
        
        public virtual void MouseMove(short button, short shift, int x, int y)
        {
            AxMSComCtl2.DAnimationEvents_MouseMoveEvent e = new AxMSComCtl2.DAnimationEvents_MouseMoveEvent(button, shift, x, y);
            this.parent.RaiseOnMouseMoveEvent(this.parent, e);
        }
        
        public virtual void MouseDown(short button, short shift, int x, int y)
        {
            AxMSComCtl2.DAnimationEvents_MouseDownEvent e = new AxMSComCtl2.DAnimationEvents_MouseDownEvent(button, shift, x, y);
            this.parent.RaiseOnMouseDownEvent(this.parent, e);
        }
        
        /// <summary>
        /// A fresh EventArgs is created on each call; there is nothing to return to the control.
        /// </summary>
        public virtual void DblClick()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnDblClick(this.parent, e);
        }
        
        public virtual void Click()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnClickEvent(this.parent, e);
        }
    }
}
