/*
 * Wraps a COM date and time picker control as a Windows Forms control by deriving from AxHost.
 * AxHost creates the COM object from the class id, AttachInterfaces stores its IDTPicker interface
 * in ocx, and CreateSink connects a sink object to the control's DDTPickerEvents connection point,
 * which DetachSink later disconnects through the saved cookie. Properties and methods forward to
 * ocx, converting colors, fonts and pictures between their .NET and OLE forms where the types
 * differ. The internal RaiseOn methods fire the public .NET events, and the small classes at the
 * end carry each event's arguments in public, writable fields.
 */
using System;
using System.Runtime.InteropServices;
using System.ComponentModel;
namespace AxMSComCtl2
{

    /// <summary>
    /// The ClsidAttribute carries the same class id the constructor passes to AxHost, and
    /// DefaultEvent and DefaultProperty name CallbackKeyDown and _Value as the members a designer
    /// picks first.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{20dd1b9e-87c4-11d1-8be3-0000f8754da1}"),
    DesignTimeVisible(true),
    DefaultEvent("CallbackKeyDown"),
    DefaultProperty("_Value")]
    public class AxDTPicker : System.Windows.Forms.AxHost
    {

        /// <summary>
        /// Interface to the live COM control, null until AttachInterfaces succeeds; most members
        /// below read it without a null test, so they need the control created first or they throw
        /// NullReferenceException.
        /// </summary>
        private MSComCtl2.IDTPicker ocx;

        /// <summary>
        /// Sink object built in CreateSink with a reference to this wrapper and handed to the
        /// connection point as the receiver of DDTPickerEvents.
        /// </summary>
        private AxDTPickerEventMulticaster eventMulticaster;

        /// <summary>
        /// Handle for the event connection made in CreateSink; DetachSink disconnects through it,
        /// and it stays null if CreateSink failed.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Passes the class id to AxHost, which uses it to create the COM control; it is the same
        /// id as in the ClsidAttribute above.
        /// </summary>
        public AxDTPicker() :
                base("20dd1b9e-87c4-11d1-8be3-0000f8754da1")
        {
        }

        /// <summary>
        /// DesignerSerializationVisibility.Hidden, used on every property in this class, stops the
        /// designer from writing the property out as code; reads and writes go straight to ocx.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(10)]
        public virtual MSComCtl2.FormatConstants Format
        {
            get
            {
                return ocx.Format;
            }
            set
            {
                ocx.Format = value;
            }
        }

        /// <summary>
        /// OLE colors are unsigned 32-bit values, hence the UInt32 alias; AxHost's
        /// GetColorFromOleColor and GetOleColorFromColor convert in each direction, and the four
        /// calendar color properties after this one do the same.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(1), ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color CalendarBackColor
        {
            get
            {
                return GetColorFromOleColor(ocx.CalendarBackColor);
            }
            set
            {
                ocx.CalendarBackColor = GetOleColorFromColor(value);
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(2), ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color CalendarForeColor
        {
            get
            {
                return GetColorFromOleColor(ocx.CalendarForeColor);
            }
            set
            {
                ocx.CalendarForeColor = GetOleColorFromColor(value);
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(3), ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color CalendarTitleBackColor
        {
            get
            {
                return GetColorFromOleColor(ocx.CalendarTitleBackColor);
            }
            set
            {
                ocx.CalendarTitleBackColor = GetOleColorFromColor(value);
            }

        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(4), ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color CalendarTitleForeColor
        {
            get
            {
                return GetColorFromOleColor(ocx.CalendarTitleForeColor);
            }
            set
            {
                ocx.CalendarTitleForeColor = GetOleColorFromColor(value);
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(5), ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color CalendarTrailingForeColor
        {
            get
            {
                return GetColorFromOleColor(ocx.CalendarTrailingForeColor);
            }
            set
            {
                ocx.CalendarTrailingForeColor = GetOleColorFromColor(value);
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(6)]
        public virtual bool CheckBox
        {
            get
            {
                return ocx.CheckBox;
            }
            set
            {
                ocx.CheckBox = value;
            }

        }

        /// <summary>
        /// The string goes to the control as given, null included, with no check in this wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(7)]
        public virtual string CustomFormat
        {
            get
            {
                return ocx.CustomFormat;
            }
            set
            {
                ocx.CustomFormat = value;
            }
        }

        /// <summary>
        /// Typed object because the COM property is a variant; Browsable(false) hides it from the
        /// property grid, as it does for DayOfWeek, Hour, Minute, Month, Second and Year.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(8), Browsable(false)]
        public virtual object Day
        {
            get
            {
                return ocx.Day;
            }
            set
            {
                ocx.Day = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(9), Browsable(false)]
        public virtual object DayOfWeek
        {
            get
            {
                return ocx.DayOfWeek;
            }
            set
            {
                ocx.DayOfWeek = value;
            }
        }

        /// <summary>
        /// Overrides Control.Enabled so that the setting reaches the COM control as well as the
        /// host.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(-514), Browsable(true)]
        public override bool Enabled
        {
            get
            {
                // The control is read only when ocx exists and PropsValid reports its properties
                // usable; otherwise the value comes from base.Enabled.
                if ((ocx != null) && this.PropsValid())
                    return ocx.Enabled;
                else
                    return base.Enabled;
            }
            set
            {
                // base is set first and on every call, so the fallback in the getter returns the
                // last value set even while ocx is still null; the control itself is updated only
                // once it exists.
                base.Enabled = value;
                if (ocx != null)
                    ocx.Enabled = value;
            }
        }

        /// <summary>
        /// Overrides Control.Font with the same guarded pattern as Enabled.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(-512), Browsable(true), ComAliasName("stdole.IFontDisp")]
        public override System.Drawing.Font Font
        {
            get
            {
                // GetFontFromIFont turns the control's OLE font into a System.Drawing.Font.
                if ((ocx != null) && this.PropsValid())
                    return GetFontFromIFont(ocx.Font);
                else
                    return base.Font;
            }
            set
            {
                // Stored in base first for the same reason as in Enabled; the control receives an
                // IFont made by GetIFontFromFont and cast to the IFontDisp its interface takes.
                base.Font = value;
                if (ocx != null)
                    ocx.Font = (stdole.IFontDisp)GetIFontFromFont(value);
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(11), Browsable(false)]
        public virtual object Hour
        {
            get
            {
                return ocx.Hour;
            }
            set
            {
                ocx.Hour = value;
            }
        }

        /// <summary>
        /// Forwarded as the int the interface declares; hidden from the property grid like the date
        /// parts.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(-515), Browsable(false), ComAliasName("System.Int32")]
        public virtual int hWnd
        {
            get
            {
                return ocx.hWnd;
            }
            set
            {
                ocx.hWnd = value;
            }

        }

        /// <summary>
        /// Sent to the control as a DateTime; nothing here compares it with MinDate.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(12)]
        public virtual System.DateTime MaxDate
        {
            get
            {
                return ocx.MaxDate;
            }
            set
            {
                ocx.MaxDate = value;
            }
        }

        /// <summary>
        /// Sent to the control as a DateTime; nothing here compares it with MaxDate.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(13)]
        public virtual System.DateTime MinDate
        {
            get
            {
                return ocx.MinDate;
            }
            set
            {
                ocx.MinDate = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(14), Browsable(false)]
        public virtual object Minute
        {
            get
            {
                return ocx.Minute;
            }
            set
            {
                ocx.Minute = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(15), Browsable(false)]
        public virtual object Month
        {
            get
            {
                return ocx.Month;
            }
            set
            {
                ocx.Month = value;
            }
        }

        /// <summary>
        /// Converted with AxHost's GetPictureFromIPicture and GetIPictureFromPicture, the picture
        /// counterparts of the color and font helpers; the setter casts the result to the
        /// IPictureDisp the interface takes.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(16), ComAliasName("stdole.IPictureDisp")]
        public virtual System.Drawing.Image MouseIcon
        {
            get
            {
                return GetPictureFromIPicture(ocx.MouseIcon);
            }
            set
            {
                ocx.MouseIcon = (stdole.IPictureDisp)GetIPictureFromPicture(value);
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(17)]
        public virtual MSComCtl2.MousePointerConstants MousePointer
        {
            get
            {
                return ocx.MousePointer;
            }
            set
            {
                ocx.MousePointer = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(1551)]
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

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(18), Browsable(false)]
        public virtual object Second
        {
            get
            {
                return ocx.Second;
            }
            set
            {
                ocx.Second = value;
            }

        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(19)]
        public virtual bool UpDown
        {
            get
            {
                return ocx.UpDown;
            }
            set
            {
                ocx.UpDown = value;
            }

        }

        /// <summary>
        /// Bindable so that data binding can target it; typed object because the control's value is
        /// a variant.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(20), Bindable(BindableSupport.Default)]
        public virtual object Value
        {
            get
            {
                return ocx.Value;
            }
            set
            {
                ocx.Value = value;
            }

        }

        /// <summary>
        /// DispId 0 marks the COM default member; the class names it as DefaultProperty while
        /// Browsable(false) keeps it out of the grid.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0), Browsable(false)]
        public virtual object _Value
        {
            get
            {
                return ocx._Value;
            }
            set
            {
                ocx._Value = value;
            }

        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(21), Browsable(false)]
        public virtual object Year
        {
            get
            {
                return ocx.Year;
            }
            set
            {
                ocx.Year = value;
            }
        }


        /// <summary>
        /// Public events fired by the RaiseOn methods below; MouseUpEvent, KeyDownEvent, ClickEvent
        /// and the like carry an Event suffix because Control already declares MouseUp, KeyDown and
        /// Click, and FormatEvent would otherwise clash with the Format property.
        /// </summary>
        public event DDTPickerEvents_OLEDragDropEventHandler OLEDragDrop;
        public event DDTPickerEvents_OLEDragOverEventHandler OLEDragOver;
        public event DDTPickerEvents_OLECompleteDragEventHandler OLECompleteDrag;
        public event DDTPickerEvents_OLESetDataEventHandler OLESetData;
        public event DDTPickerEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        public event DDTPickerEvents_OLEStartDragEventHandler OLEStartDrag;
        public event DDTPickerEvents_MouseUpEventHandler MouseUpEvent;
        public event DDTPickerEvents_MouseMoveEventHandler MouseMoveEvent;
        public event DDTPickerEvents_MouseDownEventHandler MouseDownEvent;
        public event DDTPickerEvents_KeyPressEventHandler KeyPressEvent;
        public event DDTPickerEvents_KeyUpEventHandler KeyUpEvent;
        public event DDTPickerEvents_KeyDownEventHandler KeyDownEvent;
        /// <summary>
        /// DblClick, ClickEvent, DropDown, CloseUp and Change use System.EventHandler because they
        /// carry no data of their own.
        /// </summary>
        public event System.EventHandler DblClick;
        public event System.EventHandler ClickEvent;
        public event DDTPickerEvents_FormatSizeEventHandler FormatSize;
        public event DDTPickerEvents_FormatEventHandler FormatEvent;
        public event System.EventHandler DropDown;
        public event System.EventHandler CloseUp;
        public event System.EventHandler Change;
        public event DDTPickerEvents_CallbackKeyDownEventHandler CallbackKeyDown;

        /// <summary>
        /// Named CtlRefresh because Control.Refresh already exists on the base; this one calls the
        /// COM control's Refresh.
        /// </summary>
        public virtual void CtlRefresh()
        {
            ocx.Refresh();
        }

        /// <summary>
        /// Forwards to the control; like the other methods here it reads ocx without a null test.
        /// </summary>
        public virtual void OLEDrag()
        {
            ocx.OLEDrag();
        }

        public virtual void AboutBox()
        {
            ocx.AboutBox();
        }

        /// <summary>
        /// AxHost override that creates the sink and connects it to ocx for the DDTPickerEvents
        /// interface.
        /// </summary>
        protected override void CreateSink()
        {
            // Any exception, including one from a null ocx, is caught and dropped, so the wrapper
            // carries on with no event link and cookie may remain null.
            try
            {
                eventMulticaster = new AxDTPickerEventMulticaster(this);
                cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(MSComCtl2.DDTPickerEvents));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// AxHost override that ends the event link made by CreateSink.
        /// </summary>
        protected override void DetachSink()
        {
            // Exceptions are caught here too, so a null cookie left by a failed CreateSink, or a
            // failed Disconnect, does not propagate out of DetachSink.
            try
            {
                cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Casts the object from GetOcx to IDTPicker and keeps it in ocx; if GetOcx or the cast
        /// throws, ocx keeps its previous value, and Enabled and Font then use their base fallback.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                ocx = (MSComCtl2.IDTPicker)this.GetOcx();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Fires OLEDragDrop only when a handler is attached, since invoking a null delegate would
        /// throw; every RaiseOn method below follows this pattern, passes sender and arguments
        /// through unchanged, and is internal so only code in this assembly can fire the event.
        /// </summary>
        internal void RaiseOnOLEDragDrop(object sender, DDTPickerEvents_OLEDragDropEvent e)
        {
            if (OLEDragDrop != null)
                OLEDragDrop(sender, e);
        }
        internal void RaiseOnOLEDragOver(object sender, DDTPickerEvents_OLEDragOverEvent e)
        {
            if (OLEDragOver != null)
                OLEDragOver(sender, e);
        }
        internal void RaiseOnOLECompleteDrag(object sender, DDTPickerEvents_OLECompleteDragEvent e)
        {
            if (OLECompleteDrag != null)
                OLECompleteDrag(sender, e);
        }
        internal void RaiseOnOLESetData(object sender, DDTPickerEvents_OLESetDataEvent e)
        {
            if (OLESetData != null)
                OLESetData(sender, e);
        }
        internal void RaiseOnOLEGiveFeedback(object sender, DDTPickerEvents_OLEGiveFeedbackEvent e)
        {
            if (OLEGiveFeedback != null)
                OLEGiveFeedback(sender, e);
        }
        internal void RaiseOnOLEStartDrag(object sender, DDTPickerEvents_OLEStartDragEvent e)
        {
            if (OLEStartDrag != null)
                OLEStartDrag(sender, e);
        }
        internal void RaiseOnMouseUpEvent(object sender, DDTPickerEvents_MouseUpEvent e)
        {
            if (MouseUpEvent != null)
                MouseUpEvent(sender, e);
        }
        internal void RaiseOnMouseMoveEvent(object sender, DDTPickerEvents_MouseMoveEvent e)
        {
            if (MouseMoveEvent != null)
                MouseMoveEvent(sender, e);
        }
        internal void RaiseOnMouseDownEvent(object sender, DDTPickerEvents_MouseDownEvent e)
        {
            if (MouseDownEvent != null)
                MouseDownEvent(sender, e);
        }
        internal void RaiseOnKeyPressEvent(object sender, DDTPickerEvents_KeyPressEvent e)
        {
            if (KeyPressEvent != null)
                KeyPressEvent(sender, e);
        }
        internal void RaiseOnKeyUpEvent(object sender, DDTPickerEvents_KeyUpEvent e)
        {
            if (KeyUpEvent != null)
                KeyUpEvent(sender, e);
        }
        internal void RaiseOnKeyDownEvent(object sender, DDTPickerEvents_KeyDownEvent e)
        {
            if (KeyDownEvent != null)
                KeyDownEvent(sender, e);
        }
        internal void RaiseOnDblClick(object sender, System.EventArgs e)
        {
            if (DblClick != null)
                DblClick(sender, e);
        }
        internal void RaiseOnClickEvent(object sender, System.EventArgs e)
        {
            if (ClickEvent != null)
                ClickEvent(sender, e);
        }
        internal void RaiseOnFormatSize(object sender, DDTPickerEvents_FormatSizeEvent e)
        {
            if (FormatSize != null)
                FormatSize(sender, e);
        }
        internal void RaiseOnFormatEvent(object sender, DDTPickerEvents_FormatEvent e)
        {
            if (FormatEvent != null)
                FormatEvent(sender, e);
        }
        internal void RaiseOnDropDown(object sender, System.EventArgs e)
        {
            if (DropDown != null)
                DropDown(sender, e);
        }
        internal void RaiseOnCloseUp(object sender, System.EventArgs e)
        {
            if (CloseUp != null)
                CloseUp(sender, e);
        }
        internal void RaiseOnChange(object sender, System.EventArgs e)
        {
            if (Change != null)
                Change(sender, e);
        }
        internal void RaiseOnCallbackKeyDown(object sender, DDTPickerEvents_CallbackKeyDownEvent e)
        {
            if (CallbackKeyDown != null)
                CallbackKeyDown(sender, e);
        }
    }

    /// <summary>
    /// Argument holder for OLEDragDrop; the fields are public and writable, and the object is a
    /// reference type, so a change a handler makes, for example to effect, is seen by the code that
    /// raised the event and still holds the object.
    /// </summary>
    public class DDTPickerEvents_OLEDragDropEvent
    {
        public MSComCtl2.IVBDataObject data;
        public int effect;
        public short button;
        public short shift;
        /// <summary>
        /// Coordinates are float here and in the drag-over arguments, while the mouse argument
        /// classes use int.
        /// </summary>
        public float x;
        public float y;

        public DDTPickerEvents_OLEDragDropEvent(MSComCtl2.IVBDataObject data, int effect, short button, short shift, float x, float y)
        {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Same fields as the drag-drop arguments plus state, all set by the constructor.
    /// </summary>
    public class DDTPickerEvents_OLEDragOverEvent
    {
        public MSComCtl2.IVBDataObject data;
        public int effect;
        public short button;
        public short shift;
        public float x;
        public float y;
        public short state;

        public DDTPickerEvents_OLEDragOverEvent(MSComCtl2.IVBDataObject data, int effect, short button, short shift, float x, float y, short state)
        {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
            this.state = state;
        }
    }

    /// <summary>
    /// Holds only effect, set by the constructor and writable by handlers.
    /// </summary>
    public class DDTPickerEvents_OLECompleteDragEvent
    {
        public int effect;

        public DDTPickerEvents_OLECompleteDragEvent(int effect)
        {
            this.effect = effect;
        }
    }

    /// <summary>
    /// Holds the data object and the dataFormat value, both set by the constructor.
    /// </summary>
    public class DDTPickerEvents_OLESetDataEvent
    {
        public MSComCtl2.IVBDataObject data;
        public short dataFormat;

        public DDTPickerEvents_OLESetDataEvent(MSComCtl2.IVBDataObject data, short dataFormat)
        {
            this.data = data;
            this.dataFormat = dataFormat;
        }
    }

    /// <summary>
    /// Holds effect and defaultCursors, both public and writable by handlers.
    /// </summary>
    public class DDTPickerEvents_OLEGiveFeedbackEvent
    {
        public int effect;
        public bool defaultCursors;

        public DDTPickerEvents_OLEGiveFeedbackEvent(int effect, bool defaultCursors)
        {
            this.effect = effect;
            this.defaultCursors = defaultCursors;
        }
    }

    /// <summary>
    /// Holds the data object and allowedEffects, both set by the constructor.
    /// </summary>
    public class DDTPickerEvents_OLEStartDragEvent
    {
        public MSComCtl2.IVBDataObject data;
        public int allowedEffects;

        public DDTPickerEvents_OLEStartDragEvent(MSComCtl2.IVBDataObject data, int allowedEffects)
        {
            this.data = data;
            this.allowedEffects = allowedEffects;
        }
    }

    /// <summary>
    /// MouseUp, MouseMove and MouseDown arguments share these four fields and the same constructor
    /// shape.
    /// </summary>
    public class DDTPickerEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public DDTPickerEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class DDTPickerEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public DDTPickerEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class DDTPickerEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public DDTPickerEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// keyAscii is the only field; as with the other argument classes, a handler can overwrite it
    /// in place.
    /// </summary>
    public class DDTPickerEvents_KeyPressEvent
    {
        public short keyAscii;

        public DDTPickerEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    /// <summary>
    /// Key up and key down arguments share keyCode and shift, both set by the constructor.
    /// </summary>
    public class DDTPickerEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;

        public DDTPickerEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public class DDTPickerEvents_KeyDownEvent
    {
        public short keyCode;
        public short shift;

        public DDTPickerEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Only callbackField comes in through the constructor; size starts at 0 and changes only if a
    /// handler assigns it.
    /// </summary>
    public class DDTPickerEvents_FormatSizeEvent
    {
        public string callbackField;
        public short size;

        public DDTPickerEvents_FormatSizeEvent(string callbackField)
        {
            this.callbackField = callbackField;
        }
    }

    public class DDTPickerEvents_FormatEvent
    {
        public string callbackField;
        /// <summary>
        /// Starts null, since the constructor sets only callbackField; it holds whatever a handler
        /// assigns.
        /// </summary>
        public string formattedString;

        public DDTPickerEvents_FormatEvent(string callbackField)
        {
            this.callbackField = callbackField;
        }
    }

    /// <summary>
    /// All four fields come in through the constructor; callbackDate is a DateTime, unlike the
    /// variant-typed date parts on AxDTPicker.
    /// </summary>
    public class DDTPickerEvents_CallbackKeyDownEvent
    {
        public short keyCode;
        public short shift;
        public string callbackField;
        public System.DateTime callbackDate;

        public DDTPickerEvents_CallbackKeyDownEvent(short keyCode, short shift, string callbackField, System.DateTime callbackDate)
        {
            this.keyCode = keyCode;
            this.shift = shift;
            this.callbackField = callbackField;
            this.callbackDate = callbackDate;
        }
    }
}
