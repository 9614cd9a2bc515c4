/*
 * Wraps a COM ActiveX control as a Windows Forms control by deriving from AxHost. After AxHost
 * creates the COM object, AttachInterfaces casts it to MCI.Imci and stores it in ocx. Every
 * property and public method below forwards straight to that reference and keeps no state of its
 * own. Events flow the other way. CreateSink subscribes an AxMMControlEventMulticaster to the
 * control's MCI.DmciEvents connection point, and DetachSink disconnects it. Public add and remove
 * accessors keep a delegate list per event, and the internal RaiseOn methods invoke those lists.
 */
using System.Runtime.InteropServices;
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
namespace AxMCI {
    /// <summary>
    /// DesignTimeVisible lets the control show up on designer surfaces. DefaultProperty and
    /// DefaultEvent choose which member the designer picks first. ClsidAttribute carries the same
    /// class id string that the constructor hands to AxHost, so the two must stay identical.
    /// </summary>
    [
     System.ComponentModel.DesignTimeVisibleAttribute(true),
     System.ComponentModel.DefaultProperty("_Command"),
     System.ComponentModel.DefaultEvent("BackClick"),
     System.Windows.Forms.AxHost.ClsidAttribute("{c1a8af25-1257-101b-8fb0-0020af039ca3}"),
    ]
    public  class AxMMControl : System.Windows.Forms.AxHost {
        
        /// <summary>
        /// Typed reference to the hosted COM object, assigned only in AttachInterfaces. It is null
        /// until then, so every getter, setter and forwarding method below needs the underlying
        /// control to exist first. Called earlier, each of them dereferences null and throws
        /// NullReferenceException.
        /// </summary>
        private MCI.Imci ocx;
        
        /// <summary>
        /// Event sink created in CreateSink with a reference to this wrapper. It is the object
        /// handed to the connection point, so it is what receives calls from the COM side.
        /// </summary>
        private AxMMControlEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Records the connection-point subscription made in CreateSink. DetachSink calls
        /// Disconnect on it. It stays null if CreateSink never got as far as constructing it.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Makes no COM call; it only passes the class id to AxHost. AxHost creates the COM
        /// instance later in its own lifecycle and then calls AttachInterfaces, so ocx is still
        /// null when this constructor returns.
        /// </summary>
        public AxMMControl() : 
                base("c1a8af25-1257-101b-8fb0-0020af039ca3") {
        }
        
        /// <summary>
        /// DispId 21 ties this property to that dispatch member of the COM interface.
        /// DesignerSerializationVisibility.Hidden stops the designer from writing the value into
        /// generated code, and this holds for every property in this class. The setting then lives
        /// only in the state AxHost persists for the control.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(21),
        ]
        public virtual string DeviceType {
            get {
                return this.ocx.DeviceType;
            }
            set {
                this.ocx.DeviceType = value;
            }
        }
        /// <summary>
        /// Like every property here, the getter and setter each make one call on ocx and keep no
        /// copy. A read right after a write therefore returns whatever the COM control now reports,
        /// which need not be the value just assigned.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(2),
        ]
        public virtual bool AutoEnable {
            get {
                return this.ocx.AutoEnable;
            }
            set {
                this.ocx.AutoEnable = value;
            }
        }
        /// <summary>
        /// The nine *Visible flags use DispIds 3 to 11 and the nine *Enabled flags use 12 to 20.
        /// Both groups list the buttons in one order: Prev, Next, Play, Pause, Back, Step, Stop,
        /// Record, Eject. Adding a button means extending both runs.
        /// </summary>
        [
         System.Runtime.InteropServices.DispIdAttribute(3),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
        ]
        public virtual bool PrevVisible {
            get {
                return this.ocx.PrevVisible;
            }
            set {
                this.ocx.PrevVisible = value;
            }
        }
        /// <summary>
        /// Plain bool forwarding; no validation, event or repaint is triggered on this side when
        /// the value changes.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(4),
        ]
        public virtual bool NextVisible {
            get {
                return this.ocx.NextVisible;
            }
            set {
                this.ocx.NextVisible = value;
            }
        }
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(5),
        ]
        public virtual bool PlayVisible {
            get {
                return this.ocx.PlayVisible;
            }
            set {
                this.ocx.PlayVisible = value;
            }
        }
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(6),
        ]
        public virtual bool PauseVisible {
            get {
                return this.ocx.PauseVisible;
            }
            set {
                this.ocx.PauseVisible = value;
            }
        }
        /// <summary>
        /// BackVisible sits in the middle of the *Visible run (DispId 7), between PauseVisible and
        /// StepVisible.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(7),
        ]
        public virtual bool BackVisible {
            get {
                return this.ocx.BackVisible;
            }
            set {
                this.ocx.BackVisible = value;
            }
        }
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(8),
        ]
        public virtual bool StepVisible {
            get {
                return this.ocx.StepVisible;
            }
            set {
                this.ocx.StepVisible = value;
            }
        }
        [
         System.Runtime.InteropServices.DispIdAttribute(9),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
        ]
        public virtual bool StopVisible {
            get {
                return this.ocx.StopVisible;
            }
            set {
                this.ocx.StopVisible = value;
            }
        }
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(10),
        ]
        public virtual bool RecordVisible {
            get {
                return this.ocx.RecordVisible;
            }
            set {
                this.ocx.RecordVisible = value;
            }
        }
        /// <summary>
        /// EjectVisible closes the *Visible run at DispId 11. The next DispId, 12, starts the
        /// *Enabled run with PrevEnabled.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(11),
        ]
        public virtual bool EjectVisible {
            get {
                return this.ocx.EjectVisible;
            }
            set {
                this.ocx.EjectVisible = value;
            }
        }
        /// <summary>
        /// Each *Enabled flag pairs with the *Visible flag of the same button. The two are separate
        /// dispatch members, and this wrapper never sets one when the other changes.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(12),
        ]
        public virtual bool PrevEnabled {
            get {
                return this.ocx.PrevEnabled;
            }
            set {
                this.ocx.PrevEnabled = value;
            }
        }
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(13),
        ]
        public virtual bool NextEnabled {
            get {
                return this.ocx.NextEnabled;
            }
            set {
                this.ocx.NextEnabled = value;
            }
        }
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(14),
        ]
        public virtual bool PlayEnabled {
            get {
                return this.ocx.PlayEnabled;
            }
            set {
                this.ocx.PlayEnabled = value;
            }
        }
        /// <summary>
        /// PauseEnabled, DispId 15; forwarded the same way as the other flags in this run.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(15),
        ]
        public virtual bool PauseEnabled {
            get {
                return this.ocx.PauseEnabled;
            }
            set {
                this.ocx.PauseEnabled = value;
            }
        }
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(16),
        ]
        public virtual bool BackEnabled {
            get {
                return this.ocx.BackEnabled;
            }
            set {
                this.ocx.BackEnabled = value;
            }
        }
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(17),
        ]
        public virtual bool StepEnabled {
            get {
                return this.ocx.StepEnabled;
            }
            set {
                this.ocx.StepEnabled = value;
            }
        }
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(18),
        ]
        public virtual bool StopEnabled {
            get {
                return this.ocx.StopEnabled;
            }
            set {
                this.ocx.StopEnabled = value;
            }
        }
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(19),
        ]
        public virtual bool RecordEnabled {
            get {
                return this.ocx.RecordEnabled;
            }
            set {
                this.ocx.RecordEnabled = value;
            }
        }
        /// <summary>
        /// EjectEnabled ends the *Enabled run at DispId 20. DeviceType above took 21 and FileName
        /// below takes 22.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(20),
        ]
        public virtual bool EjectEnabled {
            get {
                return this.ocx.EjectEnabled;
            }
            set {
                this.ocx.EjectEnabled = value;
            }
        }
        /// <summary>
        /// Stays visible in the property grid, unlike Command just below. The string passes to the
        /// control unchanged, with no trimming or path handling here.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(22),
        ]
        public virtual string FileName {
            get {
                return this.ocx.FileName;
            }
            set {
                this.ocx.FileName = value;
            }
        }
        /// <summary>
        /// Browsable(false) hides this from the property grid but leaves it settable in code. The
        /// string goes to the COM control as-is; nothing on this side parses, checks or queues it.
        /// </summary>
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(23),
        ]
        public virtual string Command {
            get {
                return this.ocx.Command;
            }
            set {
                this.ocx.Command = value;
            }
        }
        /// <summary>
        /// Notify and Wait, like every Browsable(false) member here, are runtime-only. They are
        /// missing from the property grid, and the Hidden serialization setting keeps them out of
        /// generated designer code too.
        /// </summary>
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(24),
        ]
        public virtual bool Notify {
            get {
                return this.ocx.Notify;
            }
            set {
                this.ocx.Notify = value;
            }
        }
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(25),
        ]
        public virtual bool Wait {
            get {
                return this.ocx.Wait;
            }
            set {
                this.ocx.Wait = value;
            }
        }
        /// <summary>
        /// Shareable remains browsable. Like the other flags it is a single bool forwarded without
        /// conversion.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(26),
        ]
        public virtual bool Shareable {
            get {
                return this.ocx.Shareable;
            }
            set {
                this.ocx.Shareable = value;
            }
        }
        /// <summary>
        /// Typed with MCI.OrientationConstants from the interop assembly. The enum value crosses to
        /// COM directly, and nothing here maps or range-checks it.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(27),
        ]
        public virtual MCI.OrientationConstants Orientation {
            get {
                return this.ocx.Orientation;
            }
            set {
                this.ocx.Orientation = value;
            }
        }
        /// <summary>
        /// ErrorMessage has a setter as well as a getter, and an assignment is passed to the COM
        /// control like any other value.
        /// </summary>
        [
         System.Runtime.InteropServices.DispIdAttribute(28),
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
        ]
        public virtual string ErrorMessage {
            get {
                return this.ocx.ErrorMessage;
            }
            set {
                this.ocx.ErrorMessage = value;
            }
        }
        /// <summary>
        /// From and To are plain ints with no range check on this side. Negative or out-of-range
        /// numbers reach the COM control exactly as given.
        /// </summary>
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(29),
        ]
        public virtual int From {
            get {
                return this.ocx.From;
            }
            set {
                this.ocx.From = value;
            }
        }
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(30),
        ]
        public virtual int To {
            get {
                return this.ocx.To;
            }
            set {
                this.ocx.To = value;
            }
        }
        /// <summary>
        /// Each of the four Can* properties exposes a setter. An assignment is forwarded to ocx
        /// like any other, and whatever the control does with it happens on the COM side.
        /// </summary>
        [
         System.Runtime.InteropServices.DispIdAttribute(31),
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
        ]
        public virtual bool CanEject {
            get {
                return this.ocx.CanEject;
            }
            set {
                this.ocx.CanEject = value;
            }
        }
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(32),
        ]
        public virtual bool CanPlay {
            get {
                return this.ocx.CanPlay;
            }
            set {
                this.ocx.CanPlay = value;
            }
        }
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(33),
        ]
        public virtual bool CanRecord {
            get {
                return this.ocx.CanRecord;
            }
            set {
                this.ocx.CanRecord = value;
            }
        }
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(34),
        ]
        public virtual bool CanStep {
            get {
                return this.ocx.CanStep;
            }
            set {
                this.ocx.CanStep = value;
            }
        }
        /// <summary>
        /// Mode is exposed as a raw int. This wrapper defines no enum for it, so callers compare
        /// against numbers themselves.
        /// </summary>
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(35),
        ]
        public virtual int Mode {
            get {
                return this.ocx.Mode;
            }
            set {
                this.ocx.Mode = value;
            }
        }
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(36),
        ]
        public virtual int Length {
            get {
                return this.ocx.Length;
            }
            set {
                this.ocx.Length = value;
            }
        }
        /// <summary>
        /// Position, Start and Length are ints read and written straight through. No unit
        /// conversion happens in this class.
        /// </summary>
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(37),
        ]
        public virtual int Position {
            get {
                return this.ocx.Position;
            }
            set {
                this.ocx.Position = value;
            }
        }
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(38),
        ]
        public virtual int Start {
            get {
                return this.ocx.Start;
            }
            set {
                this.ocx.Start = value;
            }
        }
        /// <summary>
        /// TimeFormat is a raw int, and the wrapper does not translate between formats when other
        /// values are read or written.
        /// </summary>
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(39),
        ]
        public virtual int TimeFormat {
            get {
                return this.ocx.TimeFormat;
            }
            set {
                this.ocx.TimeFormat = value;
            }
        }
        /// <summary>
        /// Silent stays browsable in the grid, unlike its hidden neighbours Track and Tracks below.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(40),
        ]
        public virtual bool Silent {
            get {
                return this.ocx.Silent;
            }
            set {
                this.ocx.Silent = value;
            }
        }
        /// <summary>
        /// Track, Tracks, TrackLength and TrackPosition are hidden int pass-throughs, each with its
        /// own DispId from 41 to 44.
        /// </summary>
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(41),
        ]
        public virtual int Track {
            get {
                return this.ocx.Track;
            }
            set {
                this.ocx.Track = value;
            }
        }
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(42),
        ]
        public virtual int Tracks {
            get {
                return this.ocx.Tracks;
            }
            set {
                this.ocx.Tracks = value;
            }
        }
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(43),
        ]
        public virtual int TrackLength {
            get {
                return this.ocx.TrackLength;
            }
            set {
                this.ocx.TrackLength = value;
            }
        }
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(44),
        ]
        public virtual int TrackPosition {
            get {
                return this.ocx.TrackPosition;
            }
            set {
                this.ocx.TrackPosition = value;
            }
        }
        /// <summary>
        /// A short, so values must fit in -32768 to 32767. C# requires an explicit cast to assign
        /// an int, and an unchecked cast of a larger number wraps before it ever reaches this
        /// setter, e.g. (short)40000 becomes -25536.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(45),
        ]
        public virtual short UpdateInterval {
            get {
                return this.ocx.UpdateInterval;
            }
            set {
                this.ocx.UpdateInterval = value;
            }
        }
        /// <summary>
        /// UsesWindows, DispId 46, is a hidden bool forwarded unchanged.
        /// </summary>
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(46),
        ]
        public virtual bool UsesWindows {
            get {
                return this.ocx.UsesWindows;
            }
            set {
                this.ocx.UsesWindows = value;
            }
        }
        /// <summary>
        /// Frames is browsable and carries an int straight through.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(47),
        ]
        public virtual int Frames {
            get {
                return this.ocx.Frames;
            }
            set {
                this.ocx.Frames = value;
            }
        }
        /// <summary>
        /// Uses MCI.RecordModeConstants from the interop assembly, forwarded as that enum with no
        /// conversion.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(48),
        ]
        public virtual MCI.RecordModeConstants RecordMode {
            get {
                return this.ocx.RecordMode;
            }
            set {
                this.ocx.RecordMode = value;
            }
        }
        /// <summary>
        /// A window handle carried as a 32-bit int rather than IntPtr. Callers holding an IntPtr
        /// must convert it themselves before assigning.
        /// </summary>
        [
         System.Runtime.InteropServices.DispIdAttribute(49),
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
        ]
        public virtual int hWndDisplay {
            get {
                return this.ocx.hWndDisplay;
            }
            set {
                this.ocx.hWndDisplay = value;
            }
        }
        /// <summary>
        /// NotifyValue is a short and NotifyMessage a string. Both are hidden and forwarded
        /// unchanged.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.ComponentModel.Browsable(false),
         System.Runtime.InteropServices.DispIdAttribute(50),
        ]
        public virtual short NotifyValue {
            get {
                return this.ocx.NotifyValue;
            }
            set {
                this.ocx.NotifyValue = value;
            }
        }
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(51),
        ]
        public virtual string NotifyMessage {
            get {
                return this.ocx.NotifyMessage;
            }
            set {
                this.ocx.NotifyMessage = value;
            }
        }
        /// <summary>
        /// Exposes the COM control's own Enabled property under the name CtlEnabled. It is a
        /// different member from the Enabled property this wrapper inherits from Control.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(52),
        ]
        public virtual bool CtlEnabled {
            get {
                return this.ocx.Enabled;
            }
            set {
                this.ocx.Enabled = value;
            }
        }
        /// <summary>
        /// -504 is the standard dispatch id for a border-style property. Bindable(Yes) marks the
        /// property as a candidate for data binding.
        /// </summary>
        [
         System.ComponentModel.Bindable(System.ComponentModel.BindableSupport.Yes),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(-504),
        ]
        public virtual MCI.BorderStyleConstants BorderStyle {
            get {
                return this.ocx.BorderStyle;
            }
            set {
                this.ocx.BorderStyle = value;
            }
        }
        /// <summary>
        /// Error and DeviceID are hidden shorts, read and written without conversion.
        /// </summary>
        [
         System.Runtime.InteropServices.DispIdAttribute(53),
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
        ]
        public virtual short Error {
            get {
                return this.ocx.Error;
            }
            set {
                this.ocx.Error = value;
            }
        }
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(54),
        ]
        public virtual short DeviceID {
            get {
                return this.ocx.DeviceID;
            }
            set {
                this.ocx.DeviceID = value;
            }
        }
        /// <summary>
        /// DispId 1, the lowest custom id in this class. MCI.MousePointerConstants is forwarded
        /// as-is.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(1),
        ]
        public virtual MCI.MousePointerConstants MousePointer {
            get {
                return this.ocx.MousePointer;
            }
            set {
                this.ocx.MousePointer = value;
            }
        }
        /// <summary>
        /// The COM side speaks stdole.IPictureDisp and this property speaks System.Drawing.Image.
        /// AxHost's protected helpers GetPictureFromIPicture and GetIPictureFromPicture convert in
        /// each direction.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.ComAliasName("stdole.IPictureDisp"),
         System.Runtime.InteropServices.DispIdAttribute(55),
        ]
        public virtual System.Drawing.Image MouseIcon {
            get {
                // The conversion runs on every read, so each get goes through the helper again
                // instead of returning a stored Image.
                return GetPictureFromIPicture(this.ocx.MouseIcon);
            }
            set {
                // GetIPictureFromPicture returns object. The cast to IPictureDisp is needed
                // because the interop property is typed that way.
                this.ocx.MouseIcon = ((stdole.IPictureDisp)(GetIPictureFromPicture(value)));
            }
        }
        /// <summary>
        /// -515 is the standard dispatch id for a window handle. ComAliasName records that the
        /// value is carried as System.Int32.
        /// </summary>
        [
         System.Runtime.InteropServices.ComAliasName("System.Int32"),
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(-515),
        ]
        public virtual int hWnd {
            get {
                return this.ocx.hWnd;
            }
            set {
                this.ocx.hWnd = value;
            }
        }
        /// <summary>
        /// DispId 0 is the standard dispatch id for an object's default member. The class-level
        /// DefaultProperty attribute names this same property, so both agree that _Command is the
        /// default.
        /// </summary>
        [
         System.ComponentModel.Browsable(false),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(0),
        ]
        public virtual string _Command {
            get {
                return this.ocx._Command;
            }
            set {
                this.ocx._Command = value;
            }
        }
        /// <summary>
        /// DispId 1551 as declared; MCI.OLEDropConstants is passed through without conversion.
        /// </summary>
        [
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.Runtime.InteropServices.DispIdAttribute(1551),
        ]
        public virtual MCI.OLEDropConstants OLEDropMode {
            get {
                return this.ocx.OLEDropMode;
            }
            set {
                this.ocx.OLEDropMode = value;
            }
        }
        /// <summary>
        /// Backing delegate fields, one per event below. Each stays null while it has no
        /// subscribers. The matching add accessor combines into it, the remove accessor takes from
        /// it, and the matching RaiseOn method invokes it.
        /// </summary>
        private DmciEvents_OLEDragDropEventHandler DmciEvents_OLEDragDropEvent;
        private DmciEvents_OLEDragOverEventHandler DmciEvents_OLEDragOverEvent;
        private DmciEvents_OLECompleteDragEventHandler DmciEvents_OLECompleteDragEvent;
        private DmciEvents_OLESetDataEventHandler DmciEvents_OLESetDataEvent;
        private DmciEvents_OLEGiveFeedbackEventHandler DmciEvents_OLEGiveFeedbackEvent;
        private DmciEvents_OLEStartDragEventHandler DmciEvents_OLEStartDragEvent;
        /// <summary>
        /// Backing fields for the *Completed events, one per button, in the order Prev, Eject,
        /// Record, Stop, Step, Back, Pause, Play, Next.
        /// </summary>
        private DmciEvents_PrevCompletedEventHandler DmciEvents_PrevCompletedEvent;
        private DmciEvents_EjectCompletedEventHandler DmciEvents_EjectCompletedEvent;
        private DmciEvents_RecordCompletedEventHandler DmciEvents_RecordCompletedEvent;
        private DmciEvents_StopCompletedEventHandler DmciEvents_StopCompletedEvent;
        private DmciEvents_StepCompletedEventHandler DmciEvents_StepCompletedEvent;
        private DmciEvents_BackCompletedEventHandler DmciEvents_BackCompletedEvent;
        private DmciEvents_PauseCompletedEventHandler DmciEvents_PauseCompletedEvent;
        private DmciEvents_PlayCompletedEventHandler DmciEvents_PlayCompletedEvent;
        private DmciEvents_NextCompletedEventHandler DmciEvents_NextCompletedEvent;
        /// <summary>
        /// StatusUpdate and all the focus events use the general System.EventHandler and carry
        /// System.EventArgs. The other fields use their own handler types, each with a dedicated
        /// event argument class.
        /// </summary>
        private System.EventHandler OnStatusUpdateEvent;
        private System.EventHandler OnEjectLostFocusEvent;
        private System.EventHandler OnEjectGotFocusEvent;
        private System.EventHandler OnRecordLostFocusEvent;
        private System.EventHandler OnRecordGotFocusEvent;
        private System.EventHandler OnStopGotFocusEvent;
        private System.EventHandler OnStopLostFocusEvent;
        private System.EventHandler OnStepLostFocusEvent;
        private System.EventHandler OnStepGotFocusEvent;
        private System.EventHandler OnBackLostFocusEvent;
        private System.EventHandler OnBackGotFocusEvent;
        private System.EventHandler OnPauseLostFocusEvent;
        private System.EventHandler OnPauseGotFocusEvent;
        private System.EventHandler OnPlayLostFocusEvent;
        private System.EventHandler OnPlayGotFocusEvent;
        private System.EventHandler OnNextLostFocusEvent;
        private System.EventHandler OnNextGotFocusEvent;
        private System.EventHandler OnPrevLostFocusEvent;
        private System.EventHandler OnPrevGotFocusEvent;
        /// <summary>
        /// Backing fields for the *Click events. Their handler types are specific to each button,
        /// unlike the focus events above.
        /// </summary>
        private DmciEvents_EjectClickEventHandler DmciEvents_EjectClickEvent;
        private DmciEvents_RecordClickEventHandler DmciEvents_RecordClickEvent;
        private DmciEvents_StopClickEventHandler DmciEvents_StopClickEvent;
        private DmciEvents_StepClickEventHandler DmciEvents_StepClickEvent;
        private DmciEvents_PauseClickEventHandler DmciEvents_PauseClickEvent;
        private DmciEvents_PlayClickEventHandler DmciEvents_PlayClickEvent;
        private DmciEvents_NextClickEventHandler DmciEvents_NextClickEvent;
        private DmciEvents_PrevClickEventHandler DmciEvents_PrevClickEvent;
        private DmciEvents_BackClickEventHandler DmciEvents_BackClickEvent;
        /// <summary>
        /// Backing field for Done; it has its own handler and argument types like the click and
        /// completion events.
        /// </summary>
        private DmciEvents_DoneEventHandler DmciEvents_DoneEvent;
        /// <summary>
        /// Custom add/remove accessors so the delegate lives in the named private field, which the
        /// RaiseOn methods read directly.
        /// </summary>
        public event DmciEvents_OLEDragDropEventHandler OLEDragDrop {
            // MethodImplOptions.Synchronized locks on this instance for the whole accessor. Two
            // threads subscribing at once cannot overwrite each other's combined list.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                // Delegate.Combine with a null field returns the new handler itself. For example,
                // adding h1 to null gives h1, and adding h2 then gives a list that invokes h1 and
                // then h2. Adding the same handler twice makes it run twice.
                this.DmciEvents_OLEDragDropEvent  = (DmciEvents_OLEDragDropEventHandler)System.Delegate.Combine(this.DmciEvents_OLEDragDropEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                // Delegate.Remove takes out the last occurrence of the handler. Removing h1 from
                // h1,h2 leaves h2, and removing h2 then leaves null, which makes the RaiseOn
                // method skip the call. Removing a handler that was never added leaves the list
                // unchanged.
                this.DmciEvents_OLEDragDropEvent  = (DmciEvents_OLEDragDropEventHandler)System.Delegate.Remove(this.DmciEvents_OLEDragDropEvent, value);
            }
        }
        /// <summary>
        /// Same accessor pattern as OLEDragDrop, with its own field and handler type. Every event
        /// below repeats it.
        /// </summary>
        public event DmciEvents_OLEDragOverEventHandler OLEDragOver {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_OLEDragOverEvent  = (DmciEvents_OLEDragOverEventHandler)System.Delegate.Combine(this.DmciEvents_OLEDragOverEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_OLEDragOverEvent  = (DmciEvents_OLEDragOverEventHandler)System.Delegate.Remove(this.DmciEvents_OLEDragOverEvent, value);
            }
        }
        public event DmciEvents_OLECompleteDragEventHandler OLECompleteDrag {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_OLECompleteDragEvent  = (DmciEvents_OLECompleteDragEventHandler)System.Delegate.Combine(this.DmciEvents_OLECompleteDragEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_OLECompleteDragEvent  = (DmciEvents_OLECompleteDragEventHandler)System.Delegate.Remove(this.DmciEvents_OLECompleteDragEvent, value);
            }
        }
        public event DmciEvents_OLESetDataEventHandler OLESetData {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_OLESetDataEvent  = (DmciEvents_OLESetDataEventHandler)System.Delegate.Combine(this.DmciEvents_OLESetDataEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_OLESetDataEvent  = (DmciEvents_OLESetDataEventHandler)System.Delegate.Remove(this.DmciEvents_OLESetDataEvent, value);
            }
        }
        public event DmciEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_OLEGiveFeedbackEvent  = (DmciEvents_OLEGiveFeedbackEventHandler)System.Delegate.Combine(this.DmciEvents_OLEGiveFeedbackEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_OLEGiveFeedbackEvent  = (DmciEvents_OLEGiveFeedbackEventHandler)System.Delegate.Remove(this.DmciEvents_OLEGiveFeedbackEvent, value);
            }
        }
        /// <summary>
        /// OLEStartDrag is the last of the six OLE drag events, which are the first six events
        /// declared.
        /// </summary>
        public event DmciEvents_OLEStartDragEventHandler OLEStartDrag {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_OLEStartDragEvent  = (DmciEvents_OLEStartDragEventHandler)System.Delegate.Combine(this.DmciEvents_OLEStartDragEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_OLEStartDragEvent  = (DmciEvents_OLEStartDragEventHandler)System.Delegate.Remove(this.DmciEvents_OLEStartDragEvent, value);
            }
        }
        /// <summary>
        /// The nine *Completed events follow the same synchronized Combine/Remove pattern. Each
        /// writes only its own field, so subscribers of one never affect another.
        /// </summary>
        public event DmciEvents_PrevCompletedEventHandler PrevCompleted {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_PrevCompletedEvent  = (DmciEvents_PrevCompletedEventHandler)System.Delegate.Combine(this.DmciEvents_PrevCompletedEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_PrevCompletedEvent  = (DmciEvents_PrevCompletedEventHandler)System.Delegate.Remove(this.DmciEvents_PrevCompletedEvent, value);
            }
        }
        public event DmciEvents_EjectCompletedEventHandler EjectCompleted {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_EjectCompletedEvent  = (DmciEvents_EjectCompletedEventHandler)System.Delegate.Combine(this.DmciEvents_EjectCompletedEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_EjectCompletedEvent  = (DmciEvents_EjectCompletedEventHandler)System.Delegate.Remove(this.DmciEvents_EjectCompletedEvent, value);
            }
        }
        public event DmciEvents_RecordCompletedEventHandler RecordCompleted {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_RecordCompletedEvent  = (DmciEvents_RecordCompletedEventHandler)System.Delegate.Combine(this.DmciEvents_RecordCompletedEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_RecordCompletedEvent  = (DmciEvents_RecordCompletedEventHandler)System.Delegate.Remove(this.DmciEvents_RecordCompletedEvent, value);
            }
        }
        public event DmciEvents_StopCompletedEventHandler StopCompleted {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_StopCompletedEvent  = (DmciEvents_StopCompletedEventHandler)System.Delegate.Combine(this.DmciEvents_StopCompletedEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_StopCompletedEvent  = (DmciEvents_StopCompletedEventHandler)System.Delegate.Remove(this.DmciEvents_StopCompletedEvent, value);
            }
        }
        public event DmciEvents_StepCompletedEventHandler StepCompleted {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_StepCompletedEvent  = (DmciEvents_StepCompletedEventHandler)System.Delegate.Combine(this.DmciEvents_StepCompletedEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_StepCompletedEvent  = (DmciEvents_StepCompletedEventHandler)System.Delegate.Remove(this.DmciEvents_StepCompletedEvent, value);
            }
        }
        /// <summary>
        /// BackCompleted's accessors touch only DmciEvents_BackCompletedEvent. The lock on this
        /// instance is the only thing it shares with the other events.
        /// </summary>
        public event DmciEvents_BackCompletedEventHandler BackCompleted {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_BackCompletedEvent  = (DmciEvents_BackCompletedEventHandler)System.Delegate.Combine(this.DmciEvents_BackCompletedEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_BackCompletedEvent  = (DmciEvents_BackCompletedEventHandler)System.Delegate.Remove(this.DmciEvents_BackCompletedEvent, value);
            }
        }
        public event DmciEvents_PauseCompletedEventHandler PauseCompleted {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_PauseCompletedEvent  = (DmciEvents_PauseCompletedEventHandler)System.Delegate.Combine(this.DmciEvents_PauseCompletedEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_PauseCompletedEvent  = (DmciEvents_PauseCompletedEventHandler)System.Delegate.Remove(this.DmciEvents_PauseCompletedEvent, value);
            }
        }
        public event DmciEvents_PlayCompletedEventHandler PlayCompleted {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_PlayCompletedEvent  = (DmciEvents_PlayCompletedEventHandler)System.Delegate.Combine(this.DmciEvents_PlayCompletedEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_PlayCompletedEvent  = (DmciEvents_PlayCompletedEventHandler)System.Delegate.Remove(this.DmciEvents_PlayCompletedEvent, value);
            }
        }
        public event DmciEvents_NextCompletedEventHandler NextCompleted {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_NextCompletedEvent  = (DmciEvents_NextCompletedEventHandler)System.Delegate.Combine(this.DmciEvents_NextCompletedEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_NextCompletedEvent  = (DmciEvents_NextCompletedEventHandler)System.Delegate.Remove(this.DmciEvents_NextCompletedEvent, value);
            }
        }
        /// <summary>
        /// StatusUpdate is a plain System.EventHandler event, so any standard (object, EventArgs)
        /// method can subscribe.
        /// </summary>
        public event System.EventHandler StatusUpdate {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnStatusUpdateEvent  = (System.EventHandler)System.Delegate.Combine(this.OnStatusUpdateEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnStatusUpdateEvent  = (System.EventHandler)System.Delegate.Remove(this.OnStatusUpdateEvent, value);
            }
        }
        /// <summary>
        /// Each button has a LostFocus and a GotFocus event. They are declared in pairs, though the
        /// order inside a pair varies (Stop lists GotFocus first).
        /// </summary>
        public event System.EventHandler EjectLostFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnEjectLostFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnEjectLostFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnEjectLostFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnEjectLostFocusEvent, value);
            }
        }
        public event System.EventHandler EjectGotFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnEjectGotFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnEjectGotFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnEjectGotFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnEjectGotFocusEvent, value);
            }
        }
        public event System.EventHandler RecordLostFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnRecordLostFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnRecordLostFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnRecordLostFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnRecordLostFocusEvent, value);
            }
        }
        public event System.EventHandler RecordGotFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnRecordGotFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnRecordGotFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnRecordGotFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnRecordGotFocusEvent, value);
            }
        }
        /// <summary>
        /// StopGotFocus comes before StopLostFocus here, reversing the order used by the
        /// neighbouring pairs. Each still writes only its own field.
        /// </summary>
        public event System.EventHandler StopGotFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnStopGotFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnStopGotFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnStopGotFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnStopGotFocusEvent, value);
            }
        }
        public event System.EventHandler StopLostFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnStopLostFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnStopLostFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnStopLostFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnStopLostFocusEvent, value);
            }
        }
        public event System.EventHandler StepLostFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnStepLostFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnStepLostFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnStepLostFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnStepLostFocusEvent, value);
            }
        }
        public event System.EventHandler StepGotFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnStepGotFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnStepGotFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnStepGotFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnStepGotFocusEvent, value);
            }
        }
        public event System.EventHandler BackLostFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBackLostFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnBackLostFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBackLostFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnBackLostFocusEvent, value);
            }
        }
        public event System.EventHandler BackGotFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBackGotFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnBackGotFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBackGotFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnBackGotFocusEvent, value);
            }
        }
        public event System.EventHandler PauseLostFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnPauseLostFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnPauseLostFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnPauseLostFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnPauseLostFocusEvent, value);
            }
        }
        public event System.EventHandler PauseGotFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnPauseGotFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnPauseGotFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnPauseGotFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnPauseGotFocusEvent, value);
            }
        }
        /// <summary>
        /// PlayLostFocus and PlayGotFocus keep separate fields. A handler added to one is never
        /// called for the other.
        /// </summary>
        public event System.EventHandler PlayLostFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnPlayLostFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnPlayLostFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnPlayLostFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnPlayLostFocusEvent, value);
            }
        }
        public event System.EventHandler PlayGotFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnPlayGotFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnPlayGotFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnPlayGotFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnPlayGotFocusEvent, value);
            }
        }
        public event System.EventHandler NextLostFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnNextLostFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnNextLostFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnNextLostFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnNextLostFocusEvent, value);
            }
        }
        public event System.EventHandler NextGotFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnNextGotFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnNextGotFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnNextGotFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnNextGotFocusEvent, value);
            }
        }
        /// <summary>
        /// The Prev focus pair ends the run of System.EventHandler events.
        /// </summary>
        public event System.EventHandler PrevLostFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnPrevLostFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnPrevLostFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnPrevLostFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnPrevLostFocusEvent, value);
            }
        }
        public event System.EventHandler PrevGotFocus {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnPrevGotFocusEvent  = (System.EventHandler)System.Delegate.Combine(this.OnPrevGotFocusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnPrevGotFocusEvent  = (System.EventHandler)System.Delegate.Remove(this.OnPrevGotFocusEvent, value);
            }
        }
        /// <summary>
        /// The nine *Click events use button-specific handler types in the order Eject, Record,
        /// Stop, Step, Pause, Play, Next, Prev, Back.
        /// </summary>
        public event DmciEvents_EjectClickEventHandler EjectClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_EjectClickEvent  = (DmciEvents_EjectClickEventHandler)System.Delegate.Combine(this.DmciEvents_EjectClickEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_EjectClickEvent  = (DmciEvents_EjectClickEventHandler)System.Delegate.Remove(this.DmciEvents_EjectClickEvent, value);
            }
        }
        public event DmciEvents_RecordClickEventHandler RecordClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_RecordClickEvent  = (DmciEvents_RecordClickEventHandler)System.Delegate.Combine(this.DmciEvents_RecordClickEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_RecordClickEvent  = (DmciEvents_RecordClickEventHandler)System.Delegate.Remove(this.DmciEvents_RecordClickEvent, value);
            }
        }
        public event DmciEvents_StopClickEventHandler StopClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_StopClickEvent  = (DmciEvents_StopClickEventHandler)System.Delegate.Combine(this.DmciEvents_StopClickEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_StopClickEvent  = (DmciEvents_StopClickEventHandler)System.Delegate.Remove(this.DmciEvents_StopClickEvent, value);
            }
        }
        public event DmciEvents_StepClickEventHandler StepClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_StepClickEvent  = (DmciEvents_StepClickEventHandler)System.Delegate.Combine(this.DmciEvents_StepClickEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_StepClickEvent  = (DmciEvents_StepClickEventHandler)System.Delegate.Remove(this.DmciEvents_StepClickEvent, value);
            }
        }
        /// <summary>
        /// PauseClick has the same accessor pattern as the other click events; subscribers get the
        /// DmciEvents_PauseClickEvent argument type.
        /// </summary>
        public event DmciEvents_PauseClickEventHandler PauseClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_PauseClickEvent  = (DmciEvents_PauseClickEventHandler)System.Delegate.Combine(this.DmciEvents_PauseClickEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_PauseClickEvent  = (DmciEvents_PauseClickEventHandler)System.Delegate.Remove(this.DmciEvents_PauseClickEvent, value);
            }
        }
        public event DmciEvents_PlayClickEventHandler PlayClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_PlayClickEvent  = (DmciEvents_PlayClickEventHandler)System.Delegate.Combine(this.DmciEvents_PlayClickEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_PlayClickEvent  = (DmciEvents_PlayClickEventHandler)System.Delegate.Remove(this.DmciEvents_PlayClickEvent, value);
            }
        }
        public event DmciEvents_NextClickEventHandler NextClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_NextClickEvent  = (DmciEvents_NextClickEventHandler)System.Delegate.Combine(this.DmciEvents_NextClickEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_NextClickEvent  = (DmciEvents_NextClickEventHandler)System.Delegate.Remove(this.DmciEvents_NextClickEvent, value);
            }
        }
        public event DmciEvents_PrevClickEventHandler PrevClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_PrevClickEvent  = (DmciEvents_PrevClickEventHandler)System.Delegate.Combine(this.DmciEvents_PrevClickEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_PrevClickEvent  = (DmciEvents_PrevClickEventHandler)System.Delegate.Remove(this.DmciEvents_PrevClickEvent, value);
            }
        }
        /// <summary>
        /// BackClick is the DefaultEvent named on the class. A designer double-click on the control
        /// creates a handler for this event.
        /// </summary>
        public event DmciEvents_BackClickEventHandler BackClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_BackClickEvent  = (DmciEvents_BackClickEventHandler)System.Delegate.Combine(this.DmciEvents_BackClickEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_BackClickEvent  = (DmciEvents_BackClickEventHandler)System.Delegate.Remove(this.DmciEvents_BackClickEvent, value);
            }
        }
        /// <summary>
        /// Done has the same accessor pattern, with its own field and handler type.
        /// </summary>
        public event DmciEvents_DoneEventHandler Done {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.DmciEvents_DoneEvent  = (DmciEvents_DoneEventHandler)System.Delegate.Combine(this.DmciEvents_DoneEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.DmciEvents_DoneEvent  = (DmciEvents_DoneEventHandler)System.Delegate.Remove(this.DmciEvents_DoneEvent, value);
            }
        }
        /// <summary>
        /// Forwards straight to the COM control's OLEDrag. Like the other forwarding methods, it
        /// needs ocx to be set.
        /// </summary>
        public virtual void OLEDrag() {
            this.ocx.OLEDrag();
        }
        /// <summary>
        /// Calls the COM control's Refresh. The Refresh method this wrapper inherits from Control
        /// is a separate member and is not overridden here.
        /// </summary>
        public virtual void CtlRefresh() {
            this.ocx.Refresh();
        }
        /// <summary>
        /// Forwards to the COM control's AboutBox; any window it shows is the control's own, not
        /// one built by this wrapper.
        /// </summary>
        public virtual void AboutBox() {
            this.ocx.AboutBox();
        }
        /// <summary>
        /// AxHost calls this override when it is ready to receive events from the COM object. The
        /// sink is created first because the cookie subscribes that exact object. Reversing the
        /// steps would connect a null sink.
        /// </summary>
        protected override void CreateSink() {
            try {
                // A fresh sink is built on each call and replaces any earlier one in the field.
                this.eventMulticaster = new AxMMControlEventMulticaster(this);
                // ConnectionPointCookie looks up the connection point for MCI.DmciEvents on ocx
                // and advises the sink on it. Any exception, such as ocx being null or the
                // interface not being found, is caught and dropped. Properties still work, but
                // cookie stays unset and no events reach subscribers.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(MCI.DmciEvents));
            }
            catch (System.Exception) {
            }
        }
        /// <summary>
        /// AxHost calls this when it tears down the event connection. Disconnect unadvises the sink
        /// that CreateSink registered.
        /// </summary>
        protected override void DetachSink() {
            try {
                // If CreateSink never set cookie, this call throws on null and the empty catch
                // discards it, so detaching without an attached sink does nothing visible.
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }
        /// <summary>
        /// AxHost calls this after creating the COM object. It must run before any property or
        /// method of this class is used, because all of them read ocx.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                // GetOcx returns the underlying COM object, and the cast gives the typed
                // interface. A failed cast raises InvalidCastException, which the catch discards,
                // leaving ocx null.
                this.ocx = ((MCI.Imci)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
        /// <summary>
        /// Internal entry point that delivers an OLEDragDrop notification to subscribers; only code
        /// in this assembly can call it. No method in this class calls it.
        /// </summary>
        internal void RaiseOnOLEDragDrop(object sender, DmciEvents_OLEDragDropEvent e) {
            // The null check skips the call when nobody has subscribed, because invoking a null
            // delegate throws NullReferenceException.
            if ((this.DmciEvents_OLEDragDropEvent != null)) {
                // sender and e are forwarded unchanged, so handlers see whatever sender the caller
                // supplied, not necessarily this wrapper. Handlers run in subscription order on
                // the caller's thread, and an exception from one stops the rest.
                this.DmciEvents_OLEDragDropEvent(sender, e);
            }
        }
        /// <summary>
        /// Same shape as RaiseOnOLEDragDrop: null check, then invoke with the arguments as given.
        /// The remaining RaiseOn methods follow it too.
        /// </summary>
        internal void RaiseOnOLEDragOver(object sender, DmciEvents_OLEDragOverEvent e) {
            if ((this.DmciEvents_OLEDragOverEvent != null)) {
                this.DmciEvents_OLEDragOverEvent(sender, e);
            }
        }
        internal void RaiseOnOLECompleteDrag(object sender, DmciEvents_OLECompleteDragEvent e) {
            if ((this.DmciEvents_OLECompleteDragEvent != null)) {
                this.DmciEvents_OLECompleteDragEvent(sender, e);
            }
        }
        internal void RaiseOnOLESetData(object sender, DmciEvents_OLESetDataEvent e) {
            if ((this.DmciEvents_OLESetDataEvent != null)) {
                this.DmciEvents_OLESetDataEvent(sender, e);
            }
        }
        internal void RaiseOnOLEGiveFeedback(object sender, DmciEvents_OLEGiveFeedbackEvent e) {
            if ((this.DmciEvents_OLEGiveFeedbackEvent != null)) {
                this.DmciEvents_OLEGiveFeedbackEvent(sender, e);
            }
        }
        /// <summary>
        /// The argument object e is passed by reference to every handler in the list. A change one
        /// handler makes to it is visible to the next and to the caller.
        /// </summary>
        internal void RaiseOnOLEStartDrag(object sender, DmciEvents_OLEStartDragEvent e) {
            if ((this.DmciEvents_OLEStartDragEvent != null)) {
                this.DmciEvents_OLEStartDragEvent(sender, e);
            }
        }
        /// <summary>
        /// Raise methods for the nine *Completed events. Each reads only its own field, so an event
        /// with no subscribers costs only the null test.
        /// </summary>
        internal void RaiseOnPrevCompleted(object sender, DmciEvents_PrevCompletedEvent e) {
            if ((this.DmciEvents_PrevCompletedEvent != null)) {
                this.DmciEvents_PrevCompletedEvent(sender, e);
            }
        }
        internal void RaiseOnEjectCompleted(object sender, DmciEvents_EjectCompletedEvent e) {
            if ((this.DmciEvents_EjectCompletedEvent != null)) {
                this.DmciEvents_EjectCompletedEvent(sender, e);
            }
        }
        internal void RaiseOnRecordCompleted(object sender, DmciEvents_RecordCompletedEvent e) {
            if ((this.DmciEvents_RecordCompletedEvent != null)) {
                this.DmciEvents_RecordCompletedEvent(sender, e);
            }
        }
        internal void RaiseOnStopCompleted(object sender, DmciEvents_StopCompletedEvent e) {
            if ((this.DmciEvents_StopCompletedEvent != null)) {
                this.DmciEvents_StopCompletedEvent(sender, e);
            }
        }
        internal void RaiseOnStepCompleted(object sender, DmciEvents_StepCompletedEvent e) {
            if ((this.DmciEvents_StepCompletedEvent != null)) {
                this.DmciEvents_StepCompletedEvent(sender, e);
            }
        }
        internal void RaiseOnBackCompleted(object sender, DmciEvents_BackCompletedEvent e) {
            if ((this.DmciEvents_BackCompletedEvent != null)) {
                this.DmciEvents_BackCompletedEvent(sender, e);
            }
        }
        internal void RaiseOnPauseCompleted(object sender, DmciEvents_PauseCompletedEvent e) {
            if ((this.DmciEvents_PauseCompletedEvent != null)) {
                this.DmciEvents_PauseCompletedEvent(sender, e);
            }
        }
        /// <summary>
        /// RaiseOnPlayCompleted invokes only PlayCompleted subscribers. It does not also raise Done
        /// or any other event.
        /// </summary>
        internal void RaiseOnPlayCompleted(object sender, DmciEvents_PlayCompletedEvent e) {
            if ((this.DmciEvents_PlayCompletedEvent != null)) {
                this.DmciEvents_PlayCompletedEvent(sender, e);
            }
        }
        internal void RaiseOnNextCompleted(object sender, DmciEvents_NextCompletedEvent e) {
            if ((this.DmciEvents_NextCompletedEvent != null)) {
                this.DmciEvents_NextCompletedEvent(sender, e);
            }
        }
        /// <summary>
        /// Invokes StatusUpdate subscribers with the given System.EventArgs. Nothing here throttles
        /// repeated calls, so every call reaches every handler.
        /// </summary>
        internal void RaiseOnStatusUpdate(object sender, System.EventArgs e) {
            if ((this.OnStatusUpdateEvent != null)) {
                this.OnStatusUpdateEvent(sender, e);
            }
        }
        /// <summary>
        /// Raise methods for the focus events. Each passes through the caller's System.EventArgs
        /// and sender untouched.
        /// </summary>
        internal void RaiseOnEjectLostFocus(object sender, System.EventArgs e) {
            if ((this.OnEjectLostFocusEvent != null)) {
                this.OnEjectLostFocusEvent(sender, e);
            }
        }
        internal void RaiseOnEjectGotFocus(object sender, System.EventArgs e) {
            if ((this.OnEjectGotFocusEvent != null)) {
                this.OnEjectGotFocusEvent(sender, e);
            }
        }
        internal void RaiseOnRecordLostFocus(object sender, System.EventArgs e) {
            if ((this.OnRecordLostFocusEvent != null)) {
                this.OnRecordLostFocusEvent(sender, e);
            }
        }
        internal void RaiseOnRecordGotFocus(object sender, System.EventArgs e) {
            if ((this.OnRecordGotFocusEvent != null)) {
                this.OnRecordGotFocusEvent(sender, e);
            }
        }
        /// <summary>
        /// RaiseOnStopGotFocus and RaiseOnStopLostFocus are separate. A caller that mixes them up
        /// would deliver focus changes to the wrong subscribers, since nothing here cross-checks
        /// them.
        /// </summary>
        internal void RaiseOnStopGotFocus(object sender, System.EventArgs e) {
            if ((this.OnStopGotFocusEvent != null)) {
                this.OnStopGotFocusEvent(sender, e);
            }
        }
        internal void RaiseOnStopLostFocus(object sender, System.EventArgs e) {
            if ((this.OnStopLostFocusEvent != null)) {
                this.OnStopLostFocusEvent(sender, e);
            }
        }
        internal void RaiseOnStepLostFocus(object sender, System.EventArgs e) {
            if ((this.OnStepLostFocusEvent != null)) {
                this.OnStepLostFocusEvent(sender, e);
            }
        }
        internal void RaiseOnStepGotFocus(object sender, System.EventArgs e) {
            if ((this.OnStepGotFocusEvent != null)) {
                this.OnStepGotFocusEvent(sender, e);
            }
        }
        internal void RaiseOnBackLostFocus(object sender, System.EventArgs e) {
            if ((this.OnBackLostFocusEvent != null)) {
                this.OnBackLostFocusEvent(sender, e);
            }
        }
        internal void RaiseOnBackGotFocus(object sender, System.EventArgs e) {
            if ((this.OnBackGotFocusEvent != null)) {
                this.OnBackGotFocusEvent(sender, e);
            }
        }
        internal void RaiseOnPauseLostFocus(object sender, System.EventArgs e) {
            if ((this.OnPauseLostFocusEvent != null)) {
                this.OnPauseLostFocusEvent(sender, e);
            }
        }
        internal void RaiseOnPauseGotFocus(object sender, System.EventArgs e) {
            if ((this.OnPauseGotFocusEvent != null)) {
                this.OnPauseGotFocusEvent(sender, e);
            }
        }
        internal void RaiseOnPlayLostFocus(object sender, System.EventArgs e) {
            if ((this.OnPlayLostFocusEvent != null)) {
                this.OnPlayLostFocusEvent(sender, e);
            }
        }
        internal void RaiseOnPlayGotFocus(object sender, System.EventArgs e) {
            if ((this.OnPlayGotFocusEvent != null)) {
                this.OnPlayGotFocusEvent(sender, e);
            }
        }
        internal void RaiseOnNextLostFocus(object sender, System.EventArgs e) {
            if ((this.OnNextLostFocusEvent != null)) {
                this.OnNextLostFocusEvent(sender, e);
            }
        }
        internal void RaiseOnNextGotFocus(object sender, System.EventArgs e) {
            if ((this.OnNextGotFocusEvent != null)) {
                this.OnNextGotFocusEvent(sender, e);
            }
        }
        internal void RaiseOnPrevLostFocus(object sender, System.EventArgs e) {
            if ((this.OnPrevLostFocusEvent != null)) {
                this.OnPrevLostFocusEvent(sender, e);
            }
        }
        /// <summary>
        /// RaiseOnPrevGotFocus ends the focus group. The click raisers below take button-specific
        /// argument types instead of EventArgs.
        /// </summary>
        internal void RaiseOnPrevGotFocus(object sender, System.EventArgs e) {
            if ((this.OnPrevGotFocusEvent != null)) {
                this.OnPrevGotFocusEvent(sender, e);
            }
        }
        /// <summary>
        /// Raise methods for the *Click events. As with the others, nothing happens when the field
        /// is null.
        /// </summary>
        internal void RaiseOnEjectClick(object sender, DmciEvents_EjectClickEvent e) {
            if ((this.DmciEvents_EjectClickEvent != null)) {
                this.DmciEvents_EjectClickEvent(sender, e);
            }
        }
        internal void RaiseOnRecordClick(object sender, DmciEvents_RecordClickEvent e) {
            if ((this.DmciEvents_RecordClickEvent != null)) {
                this.DmciEvents_RecordClickEvent(sender, e);
            }
        }
        internal void RaiseOnStopClick(object sender, DmciEvents_StopClickEvent e) {
            if ((this.DmciEvents_StopClickEvent != null)) {
                this.DmciEvents_StopClickEvent(sender, e);
            }
        }
        internal void RaiseOnStepClick(object sender, DmciEvents_StepClickEvent e) {
            if ((this.DmciEvents_StepClickEvent != null)) {
                this.DmciEvents_StepClickEvent(sender, e);
            }
        }
        internal void RaiseOnPauseClick(object sender, DmciEvents_PauseClickEvent e) {
            if ((this.DmciEvents_PauseClickEvent != null)) {
                this.DmciEvents_PauseClickEvent(sender, e);
            }
        }
        /// <summary>
        /// RaiseOnPlayClick only notifies subscribers. It does not start playback or call anything
        /// on ocx.
        /// </summary>
        internal void RaiseOnPlayClick(object sender, DmciEvents_PlayClickEvent e) {
            if ((this.DmciEvents_PlayClickEvent != null)) {
                this.DmciEvents_PlayClickEvent(sender, e);
            }
        }
        internal void RaiseOnNextClick(object sender, DmciEvents_NextClickEvent e) {
            if ((this.DmciEvents_NextClickEvent != null)) {
                this.DmciEvents_NextClickEvent(sender, e);
            }
        }
        internal void RaiseOnPrevClick(object sender, DmciEvents_PrevClickEvent e) {
            if ((this.DmciEvents_PrevClickEvent != null)) {
                this.DmciEvents_PrevClickEvent(sender, e);
            }
        }
        /// <summary>
        /// RaiseOnBackClick raises the class's DefaultEvent, BackClick.
        /// </summary>
        internal void RaiseOnBackClick(object sender, DmciEvents_BackClickEvent e) {
            if ((this.DmciEvents_BackClickEvent != null)) {
                this.DmciEvents_BackClickEvent(sender, e);
            }
        }
        /// <summary>
        /// RaiseOnDone is the last raiser. Like every RaiseOn method, it forwards the sender and
        /// argument object exactly as received and does nothing without a subscriber.
        /// </summary>
        internal void RaiseOnDone(object sender, DmciEvents_DoneEvent e) {
            if ((this.DmciEvents_DoneEvent != null)) {
                this.DmciEvents_DoneEvent(sender, e);
            }
        }
    }
}
