/*
 * Wraps an ActiveX movie control so Windows Forms code can host it as an ordinary control. The
 * class derives from AxHost, which creates the COM object from the class id. Most properties and
 * the five methods forward straight to that object's IActiveMovie3 interface, which is held in
 * ocx. AttachInterfaces fills ocx. CreateSink connects an event multicaster to the object's
 * DActiveMovieEvents2 connection point, and DetachSink breaks that connection. The internal
 * RaiseOn methods fire the public events, and the classes at the end carry each event's values as
 * public fields set by their constructors.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using AMovie;
namespace AxAMovie
{
    /// <summary>
    /// AxHost reads this class id to create the COM object. It must name the same class as the
    /// string passed to the base constructor below, which is the same id without braces.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{05589fa1-c356-11ce-bf01-00aa0055595a}")]
    [DefaultEvent("StateChange")]
    [DesignTimeVisible(true)]
    public class AxActiveMovie : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Stays null until AttachInterfaces succeeds. Every forwarding member except Enabled
        /// dereferences it without a check, so those members can only be used once the control has
        /// been created and the interface cast has worked.
        /// </summary>
        private AMovie.IActiveMovie3 ocx = null;
        /// <summary>
        /// Created in CreateSink with this instance. It is held here for as long as the connection
        /// made with it exists.
        /// </summary>
        private AxActiveMovieEventMulticaster eventMulticaster;
        /// <summary>
        /// Returned when the sink is connected. DetachSink needs it to disconnect, so it stays null
        /// if CreateSink failed.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Only hands the class id to AxHost. No COM object exists yet, so ocx is still null when
        /// the constructor returns.
        /// </summary>
        public AxActiveMovie() : base("05589fa1-c356-11ce-bf01-00aa0055595a")
        {
        }
        /// <summary>
        /// Hidden serialization keeps the designer from writing this value into generated code. The
        /// same holds for every property below that carries the attribute, so their values exist
        /// only in the running COM object.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(4)]
        public virtual int ImageSourceWidth
        {
            // Read-only pass-through. There is no setter, so the size can only be read from the
            // control.
            get { return ocx.ImageSourceWidth; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(5)]
        public virtual int ImageSourceHeight
        {
            get { return ocx.ImageSourceHeight; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(6)]
        public virtual string Author
        {
            get { return ocx.Author; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(7)]
        public virtual string Title
        {
            get { return ocx.Title; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(8)]
        public virtual string Copyright
        {
            get { return ocx.Copyright; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(9)]
        public virtual string Description
        {
            get { return ocx.Description; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(10)]
        public virtual string Rating
        {
            get { return ocx.Rating; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(11)]
        public virtual string FileName
        {
            get { return ocx.FileName; }
            // The new name goes straight to the COM object. Nothing is checked or stored on the
            // .NET side.
            set { ocx.FileName = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(12)]
        public virtual double Duration
        {
            get { return ocx.Duration; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(13)]
        public virtual double CurrentPosition
        {
            get { return ocx.CurrentPosition; }
            // Uses the same double type as Duration, SelectionStart and SelectionEnd. Values pass
            // through without range checks here, so any limits are applied by the control itself.
            set { ocx.CurrentPosition = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(14)]
        public virtual int PlayCount
        {
            get { return ocx.PlayCount; }
            set { ocx.PlayCount = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(15)]
        public virtual double SelectionStart
        {
            get { return ocx.SelectionStart; }
            set { ocx.SelectionStart = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(16)]
        public virtual double SelectionEnd
        {
            get { return ocx.SelectionEnd; }
            set { ocx.SelectionEnd = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(17)]
        public virtual StateConstants CurrentState
        {
            // Returns the typed enumeration. StateChange events, by contrast, report states as
            // plain ints.
            get { return ocx.CurrentState; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(18)]
        public virtual double Rate
        {
            get { return ocx.Rate; }
            set { ocx.Rate = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(19)]
        public virtual int Volume
        {
            get { return ocx.Volume; }
            // Volume and Balance are passed as ints with no clamping in this wrapper.
            set { ocx.Volume = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(20)]
        public virtual int Balance
        {
            get { return ocx.Balance; }
            set { ocx.Balance = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(21)]
        public virtual bool EnableContextMenu
        {
            get { return ocx.EnableContextMenu; }
            set { ocx.EnableContextMenu = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(22)]
        public virtual bool ShowDisplay
        {
            get { return ocx.ShowDisplay; }
            set { ocx.ShowDisplay = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(23)]
        public virtual bool ShowControls
        {
            get { return ocx.ShowControls; }
            set { ocx.ShowControls = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(24)]
        public virtual bool ShowPositionControls
        {
            get { return ocx.ShowPositionControls; }
            set { ocx.ShowPositionControls = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(25)]
        public virtual bool ShowSelectionControls
        {
            get { return ocx.ShowSelectionControls; }
            set { ocx.ShowSelectionControls = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(26)]
        public virtual bool ShowTracker
        {
            get { return ocx.ShowTracker; }
            set { ocx.ShowTracker = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(27)]
        public virtual bool EnablePositionControls
        {
            get { return ocx.EnablePositionControls; }
            set { ocx.EnablePositionControls = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(28)]
        public virtual bool EnableSelectionControls
        {
            get { return ocx.EnableSelectionControls; }
            set { ocx.EnableSelectionControls = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(29)]
        public virtual bool EnableTracker
        {
            get { return ocx.EnableTracker; }
            set { ocx.EnableTracker = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(30)]
        public virtual bool AllowHideDisplay
        {
            get { return ocx.AllowHideDisplay; }
            set { ocx.AllowHideDisplay = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(31)]
        public virtual bool AllowHideControls
        {
            get { return ocx.AllowHideControls; }
            set { ocx.AllowHideControls = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(32)]
        public virtual DisplayModeConstants DisplayMode
        {
            get { return ocx.DisplayMode; }
            set { ocx.DisplayMode = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(33)]
        public virtual bool AllowChangeDisplayMode
        {
            get { return ocx.AllowChangeDisplayMode; }
            set { ocx.AllowChangeDisplayMode = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(34)]
        public virtual object FilterGraph
        {
            // Typed as object because the filter graph arrives as a raw COM object. Callers must
            // cast it to whatever interface they need.
            get { return ocx.FilterGraph; }
            set { ocx.FilterGraph = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(35)]
        public virtual object FilterGraphDispatch
        {
            get { return ocx.FilterGraphDispatch; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(36)]
        public virtual uint DisplayForeColor
        {
            // Kept as the control's raw uint color value rather than converted to a
            // System.Drawing.Color. Callers must pack and unpack it themselves.
            get { return ocx.DisplayForeColor; }
            set { ocx.DisplayForeColor = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(37)]
        public virtual uint DisplayBackColor
        {
            get { return ocx.DisplayBackColor; }
            set { ocx.DisplayBackColor = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(38)]
        public virtual WindowSizeConstants MovieWindowSize
        {
            get { return ocx.MovieWindowSize; }
            set { ocx.MovieWindowSize = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(39)]
        public virtual bool FullScreenMode
        {
            get { return ocx.FullScreenMode; }
            set { ocx.FullScreenMode = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(40)]
        public virtual bool AutoStart
        {
            get { return ocx.AutoStart; }
            set { ocx.AutoStart = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(41)]
        public virtual bool AutoRewind
        {
            get { return ocx.AutoRewind; }
            set { ocx.AutoRewind = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-515)]
        [ComAliasName("System.Int32")]
        [Browsable(false)]
        public virtual int hWnd
        {
            // The handle comes back as an int.
            get { return ocx.hWnd; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-520)]
        public virtual AppearanceConstants Appearance
        {
            get { return ocx.Appearance; }
            set { ocx.Appearance = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(42)]
        public virtual BorderStyleConstants BorderStyle
        {
            get { return ocx.BorderStyle; }
            set { ocx.BorderStyle = value; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-514)]
        [Browsable(true)]
        public override bool Enabled
        {
            get
            {
                // Reads the COM object only when the interface is attached and AxHost reports its
                // properties as valid. Otherwise it falls back to the value AxHost keeps. This
                // means the getter works before the control exists, unlike the other properties.
                if (ocx != null && base.PropsValid())
                {
                    return ocx.Enabled;
                }
                else
                {
                    return base.Enabled;
                }
            }
            set
            {
                // The base value is set first, so a value assigned before creation is still stored
                // on the .NET side. The COM object is updated only once ocx exists.
                base.Enabled = value;
                if (ocx != null)
                {
                    ocx.Enabled = value;
                }
            }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1610743885)]
        [Browsable(false)]
        public virtual int Info
        {
            // Read-only and hidden from the property grid by Browsable(false).
            get { return ocx.Info; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-525)]
        public virtual ReadyStateConstants ReadyState
        {
            get { return ocx.ReadyState; }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1111)]
        public virtual object MediaPlayer
        {
            get { return ocx.MediaPlayer; }
        }
        /// <summary>
        /// Each event fires only through its matching RaiseOn method below. The delegate types are
        /// declared outside this file. The Event suffix on the mouse, key and click events keeps
        /// them apart from the Control events of the same base names, which they do not replace.
        /// </summary>
        public event DActiveMovieEvents2_ScriptCommandEventHandler ScriptCommand;
        public event DActiveMovieEvents2_ReadyStateChangeEventHandler ReadyStateChange;
        public event EventHandler DisplayModeChange;
        public event DActiveMovieEvents2_ErrorEventHandler Error;
        public event DActiveMovieEvents2_MouseUpEventHandler MouseUpEvent;
        public event DActiveMovieEvents2_MouseMoveEventHandler MouseMoveEvent;
        public event DActiveMovieEvents2_MouseDownEventHandler MouseDownEvent;
        public event DActiveMovieEvents2_KeyPressEventHandler KeyPressEvent;
        public event DActiveMovieEvents2_KeyUpEventHandler KeyUpEvent;
        public event DActiveMovieEvents2_KeyDownEventHandler KeyDownEvent;
        public event EventHandler DblClick;
        public event EventHandler ClickEvent;
        public event EventHandler OpenComplete;
        public event EventHandler Timer;
        public event DActiveMovieEvents2_PositionChangeEventHandler PositionChange;
        /// <summary>
        /// Named by the DefaultEvent attribute on the class, so it is the event a designer wires up
        /// by default.
        /// </summary>
        public event DActiveMovieEvents2_StateChangeEventHandler StateChange;
        /// <summary>
        /// Returns the control's answer directly. Like the other methods, it needs ocx to be
        /// attached.
        /// </summary>
        public virtual bool IsSoundCardEnabled()
        {
            return ocx.IsSoundCardEnabled();
        }
        public virtual void Stop()
        {
            // Stop, Pause and Run only forward the call. Any change of state is reported back
            // through StateChange if the control raises it.
            ocx.Stop();
        }
        public virtual void Pause()
        {
            ocx.Pause();
        }
        public virtual void Run()
        {
            ocx.Run();
        }
        public virtual void AboutBox()
        {
            // Forwards to the COM object's own about box. Nothing is shown by the .NET side.
            ocx.AboutBox();
        }

        /// <summary>
        /// Builds the sink and then connects it, in that order, because the cookie needs the sink
        /// object. It also passes ocx, so it depends on AttachInterfaces having set it. Any
        /// exception is swallowed: on failure no events arrive and cookie may stay null.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxActiveMovieEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(AMovie.DActiveMovieEvents2));
            }
            catch (Exception) { }
        }
        /// <summary>
        /// Disconnects the connection made in CreateSink. If cookie is null because the connection
        /// never succeeded, the resulting exception is caught and nothing else happens.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception) { }
        }
        /// <summary>
        /// GetOcx returns the underlying COM object, and the cast queries it for IActiveMovie3. If
        /// the object lacks that interface, the exception is swallowed and ocx stays null. The
        /// forwarding members then fail when used, while Enabled falls back to its base value.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = (AMovie.IActiveMovie3)this.GetOcx();
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Every RaiseOn method follows this pattern. It is internal, so only code in this assembly
        /// can fire the public event. It passes sender and the argument object through unchanged,
        /// and does nothing when no handler is attached.
        /// </summary>
        internal void RaiseOnScriptCommand(object sender, DActiveMovieEvents2_ScriptCommandEvent e)
        {
            if (ScriptCommand != null) { ScriptCommand(sender, e); }
        }
        internal void RaiseOnReadyStateChange(object sender, DActiveMovieEvents2_ReadyStateChangeEvent e)
        {
            if (ReadyStateChange != null) { ReadyStateChange(sender, e); }
        }
        /// <summary>
        /// DisplayModeChange, DblClick, ClickEvent, OpenComplete and Timer carry no data of their
        /// own. Their Raise methods therefore take plain EventArgs.
        /// </summary>
        internal void RaiseOnDisplayModeChange(object sender, EventArgs e)
        {
            if (DisplayModeChange != null) { DisplayModeChange(sender, e); }
        }
        internal void RaiseOnError(object sender, DActiveMovieEvents2_ErrorEvent e)
        {
            if (Error != null) { Error(sender, e); }
        }
        internal void RaiseOnMouseUpEvent(object sender, DActiveMovieEvents2_MouseUpEvent e)
        {
            if (MouseUpEvent != null) { MouseUpEvent(sender, e); }
        }
        internal void RaiseOnMouseMoveEvent(object sender, DActiveMovieEvents2_MouseMoveEvent e)
        {
            if (MouseMoveEvent != null) { MouseMoveEvent(sender, e); }
        }
        internal void RaiseOnMouseDownEvent(object sender, DActiveMovieEvents2_MouseDownEvent e)
        {
            if (MouseDownEvent != null) { MouseDownEvent(sender, e); }
        }
        internal void RaiseOnKeyPressEvent(object sender, DActiveMovieEvents2_KeyPressEvent e)
        {
            if (KeyPressEvent != null) { KeyPressEvent(sender, e); }
        }
        internal void RaiseOnKeyUpEvent(object sender, DActiveMovieEvents2_KeyUpEvent e)
        {
            if (KeyUpEvent != null) { KeyUpEvent(sender, e); }
        }
        internal void RaiseOnKeyDownEvent(object sender, DActiveMovieEvents2_KeyDownEvent e)
        {
            if (KeyDownEvent != null) { KeyDownEvent(sender, e); }
        }
        internal void RaiseOnDblClick(object sender, EventArgs e)
        {
            if (DblClick != null) { DblClick(sender, e); }
        }
        internal void RaiseOnClickEvent(object sender, EventArgs e)
        {
            if (ClickEvent != null) { ClickEvent(sender, e); }
        }
        internal void RaiseOnOpenComplete(object sender, EventArgs e)
        {
            if (OpenComplete != null) { OpenComplete(sender, e); }
        }
        internal void RaiseOnTimer(object sender, EventArgs e)
        {
            if (Timer != null) { Timer(sender, e); }
        }
        internal void RaiseOnPositionChange(object sender, DActiveMovieEvents2_PositionChangeEvent e)
        {
            if (PositionChange != null) { PositionChange(sender, e); }
        }
        internal void RaiseOnStateChange(object sender, DActiveMovieEvents2_StateChangeEvent e)
        {
            if (StateChange != null) { StateChange(sender, e); }
        }
    }
    /// <summary>
    /// Like all the argument classes below, this one exposes public fields rather than properties
    /// and does not derive from EventArgs. Handlers read the two strings directly, exactly as the
    /// constructor stored them.
    /// </summary>
    public class DActiveMovieEvents2_ScriptCommandEvent
    {
        public string bstrType;
        public string bstrText;

        public DActiveMovieEvents2_ScriptCommandEvent(string bstrType, string bstrText)
        {
            this.bstrType = bstrType;
            this.bstrText = bstrText;
        }
    }
    public class DActiveMovieEvents2_ReadyStateChangeEvent
    {
        /// <summary>
        /// Uses the typed ready-state enumeration, the same type the ReadyState property returns.
        /// </summary>
        public AMovie.ReadyStateConstants readyState;

        public DActiveMovieEvents2_ReadyStateChangeEvent(AMovie.ReadyStateConstants readyState)
        {
            this.readyState = readyState;
        }
    }
    /// <summary>
    /// Holds a short code, two strings and a flag, each copied as given from the constructor
    /// arguments.
    /// </summary>
    public class DActiveMovieEvents2_ErrorEvent
    {
        public short sCode;
        public string description;
        public string source;
        /// <summary>
        /// A public, writable field. Handlers can change it, but nothing in this file reads it
        /// back.
        /// </summary>
        public bool cancelDisplay;

        public DActiveMovieEvents2_ErrorEvent(short sCode, string description, string source, bool cancelDisplay)
        {
            this.sCode = sCode;
            this.description = description;
            this.source = source;
            this.cancelDisplay = cancelDisplay;
        }
    }
    /// <summary>
    /// MouseUp, MouseMove and MouseDown share this layout. Button and shift arrive as shorts and
    /// the coordinates as ints, all stored without conversion.
    /// </summary>
    public class DActiveMovieEvents2_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public DActiveMovieEvents2_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    public class DActiveMovieEvents2_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public DActiveMovieEvents2_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    public class DActiveMovieEvents2_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public DActiveMovieEvents2_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    public class DActiveMovieEvents2_KeyPressEvent
    {
        /// <summary>
        /// Holds a single short character code, stored as received.
        /// </summary>
        public short keyAscii;

        public DActiveMovieEvents2_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }
    /// <summary>
    /// KeyUp and KeyDown share this layout: a short key code and a short shift value.
    /// </summary>
    public class DActiveMovieEvents2_KeyUpEvent
    {
        public short keyCode;
        public short shift;

        public DActiveMovieEvents2_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    public class DActiveMovieEvents2_KeyDownEvent
    {
        public short keyCode;
        public short shift;

        public DActiveMovieEvents2_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    public class DActiveMovieEvents2_PositionChangeEvent
    {
        /// <summary>
        /// Both positions are doubles, the same type as CurrentPosition. For example, a seek from
        /// 2.5 to 10.0 would carry oldPosition 2.5 and newPosition 10.0.
        /// </summary>
        public double oldPosition;
        public double newPosition;

        public DActiveMovieEvents2_PositionChangeEvent(double oldPosition, double newPosition)
        {
            this.oldPosition = oldPosition;
            this.newPosition = newPosition;
        }
    }
    public class DActiveMovieEvents2_StateChangeEvent
    {
        /// <summary>
        /// Both states are plain ints, not StateConstants. A handler must cast them to compare them
        /// with CurrentState.
        /// </summary>
        public int oldState;
        public int newState;

        public DActiveMovieEvents2_StateChangeEvent(int oldState, int newState)
        {
            this.oldState = oldState;
            this.newState = newState;
        }
    }
}
