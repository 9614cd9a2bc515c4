#pragma warning disable 1591

namespace AxMediaPlayer
{
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    
    
    /// <summary>
    /// The GUID in ClsidAttribute must match the string the constructor passes to AxHost, because
    /// both name the same COM class. DesignTimeVisible(true) keeps the control visible to
    /// design-time tools.
    /// </summary>
    [AxHost.ClsidAttribute("{22d6f312-b0f6-11d0-94ab-0080c74c7e95}")]
    [DesignTimeVisible(true)]
    public class AxMediaPlayer : AxHost
    {
        
        /// <summary>
        /// Typed view of the hosted object, assigned in AttachInterfaces by casting GetOcx(). It
        /// stays null until then, and it also stays null if that cast throws, since the exception
        /// is swallowed. In that case every wrapper except Enabled throws NullReferenceException
        /// when used.
        /// </summary>
        private MediaPlayer.IMediaPlayer2 ocx;

        /// <summary>
        /// Sink object that is advised to the control's _MediaPlayerEvents connection point, built
        /// with a reference back to this control. Keeping it in a field holds the object reachable
        /// for as long as the connection lasts.
        /// </summary>
        private AxMediaPlayerEventMulticaster eventMulticaster;

        /// <summary>
        /// Handle to the connection made in CreateSink; DetachSink calls Disconnect on it. If
        /// CreateSink failed before assigning it, the field is null, and DetachSink's call throws
        /// and is absorbed there.
        /// </summary>
        private ConnectionPointCookie cookie;

        /// <summary>
        /// Gives AxHost the same CLSID as the class attribute, written without braces. The body is
        /// empty and the ActiveX object is not created here, so ocx is still null when the
        /// constructor returns.
        /// </summary>
        public AxMediaPlayer() : 
                base("22d6f312-b0f6-11d0-94ab-0080c74c7e95")
        {
        }

        /// <summary>
        /// Sets the pattern for the pass-through properties that follow: getter and setter call
        /// straight into ocx with no caching, conversion or validation, so a value read back is
        /// whatever the control reports. Hidden keeps the designer from writing the property into
        /// generated initialization code, and DispId ties the member to the control's dispatch
        /// identifier.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1027)]
        public virtual double CurrentPosition
        {
            get
            {
                return this.ocx.CurrentPosition;
            }
            set
            {
                this.ocx.CurrentPosition = value;
            }
        }
        
        /// <summary>
        /// Read-only, so assigning it does not compile. The getter returns the control's value
        /// whatever IsDurationValid reports; the two are separate calls and are not combined here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1003)]
        public virtual double Duration
        {
            get
            {
                return this.ocx.Duration;
            }
        }
        
        /// <summary>
        /// Width and height are two independent reads from the control; nothing in this class
        /// combines them into a size or caches them.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1001)]
        public virtual int ImageSourceWidth
        {
            get
            {
                return this.ocx.ImageSourceWidth;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1002)]
        public virtual int ImageSourceHeight
        {
            get
            {
                return this.ocx.ImageSourceHeight;
            }
        }
        
        /// <summary>
        /// The count is fetched fresh on each read. GetMarkerName and GetMarkerTime take a marker
        /// number that this class never checks against this count before forwarding it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1010)]
        public virtual int MarkerCount
        {
            get
            {
                return this.ocx.MarkerCount;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1011)]
        public virtual bool CanScan
        {
            get
            {
                return this.ocx.CanScan;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1012)]
        public virtual bool CanSeek
        {
            get
            {
                return this.ocx.CanSeek;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1047)]
        public virtual bool CanSeekToMarkers
        {
            get
            {
                return this.ocx.CanSeekToMarkers;
            }
        }
        
        /// <summary>
        /// Writing passes the int straight through; any range rule on marker numbers is applied by
        /// the control, not here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1029)]
        public virtual int CurrentMarker
        {
            get
            {
                return this.ocx.CurrentMarker;
            }
            set
            {
                this.ocx.CurrentMarker = value;
            }
        }

        /// <summary>
        /// Setting FileName and calling Open both hand a string to the control, through different
        /// interface members; this class adds no path or URL handling to either.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1026)]
        public virtual string FileName
        {
            get
            {
                return this.ocx.FileName;
            }
            set
            {
                this.ocx.FileName = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1009)]
        public virtual string SourceLink
        {
            get
            {
                return this.ocx.SourceLink;
            }
        }
        
        /// <summary>
        /// Returned as the DateTime the interop interface produces; no time zone conversion is
        /// applied here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1036)]
        public virtual System.DateTime CreationDate
        {
            get
            {
                return this.ocx.CreationDate;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1038)]
        public virtual string ErrorCorrection
        {
            get
            {
                return this.ocx.ErrorCorrection;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1037)]
        public virtual int Bandwidth
        {
            get
            {
                return this.ocx.Bandwidth;
            }
        }
        
        /// <summary>
        /// SourceProtocol, like CursorType and OpenState, is exposed as a raw int, and this wrapper
        /// maps no named values onto it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1060)]
        public virtual int SourceProtocol
        {
            get
            {
                return this.ocx.SourceProtocol;
            }
        }
        
        /// <summary>
        /// ReceivedPackets, RecoveredPackets and LostPackets are three separate calls into the
        /// control, so reading all three does not give one consistent snapshot.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1039)]
        public virtual int ReceivedPackets
        {
            get
            {
                return this.ocx.ReceivedPackets;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1040)]
        public virtual int RecoveredPackets
        {
            get
            {
                return this.ocx.RecoveredPackets;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1041)]
        public virtual int LostPackets
        {
            get
            {
                return this.ocx.LostPackets;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1042)]
        public virtual int ReceptionQuality
        {
            get
            {
                return this.ocx.ReceptionQuality;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1043)]
        public virtual int BufferingCount
        {
            get
            {
                return this.ocx.BufferingCount;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1058)]
        public virtual bool IsBroadcast
        {
            get
            {
                return this.ocx.IsBroadcast;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1080)]
        public virtual int BufferingProgress
        {
            get
            {
                return this.ocx.BufferingProgress;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1050)]
        public virtual string ChannelName
        {
            get
            {
                return this.ocx.ChannelName;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1051)]
        public virtual string ChannelDescription
        {
            get
            {
                return this.ocx.ChannelDescription;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1052)]
        public virtual string ChannelURL
        {
            get
            {
                return this.ocx.ChannelURL;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1053)]
        public virtual string ContactAddress
        {
            get
            {
                return this.ocx.ContactAddress;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1054)]
        public virtual string ContactPhone
        {
            get
            {
                return this.ocx.ContactPhone;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1055)]
        public virtual string ContactEmail
        {
            get
            {
                return this.ocx.ContactEmail;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1070)]
        public virtual double BufferingTime
        {
            get
            {
                return this.ocx.BufferingTime;
            }
            set
            {
                this.ocx.BufferingTime = value;
            }
        }
        
        /// <summary>
        /// Only stores the flag on the control; this class does not start playback itself when it
        /// is set.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1017)]
        public virtual bool AutoStart
        {
            get
            {
                return this.ocx.AutoStart;
            }
            set
            {
                this.ocx.AutoStart = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1018)]
        public virtual bool AutoRewind
        {
            get
            {
                return this.ocx.AutoRewind;
            }
            set
            {
                this.ocx.AutoRewind = value;
            }
        }
        
        /// <summary>
        /// The double is written through unchanged, with no bounds check in this class.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1028)]
        public virtual double Rate
        {
            get
            {
                return this.ocx.Rate;
            }
            set
            {
                this.ocx.Rate = value;
            }
        }
        
        /// <summary>
        /// SendKeyboardEvents and the other Send flags are only forwarded. None of the RaiseOn
        /// methods below reads them, so they have no effect on event dispatch inside this class.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1013)]
        public virtual bool SendKeyboardEvents
        {
            get
            {
                return this.ocx.SendKeyboardEvents;
            }
            set
            {
                this.ocx.SendKeyboardEvents = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1014)]
        public virtual bool SendMouseClickEvents
        {
            get
            {
                return this.ocx.SendMouseClickEvents;
            }
            set
            {
                this.ocx.SendMouseClickEvents = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1015)]
        public virtual bool SendMouseMoveEvents
        {
            get
            {
                return this.ocx.SendMouseMoveEvents;
            }
            set
            {
                this.ocx.SendMouseMoveEvents = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1030)]
        public virtual int PlayCount
        {
            get
            {
                return this.ocx.PlayCount;
            }
            set
            {
                this.ocx.PlayCount = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1025)]
        public virtual bool ClickToPlay
        {
            get
            {
                return this.ocx.ClickToPlay;
            }
            set
            {
                this.ocx.ClickToPlay = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1035)]
        public virtual bool AllowScan
        {
            get
            {
                return this.ocx.AllowScan;
            }
            set
            {
                this.ocx.AllowScan = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1021)]
        public virtual bool EnableContextMenu
        {
            get
            {
                return this.ocx.EnableContextMenu;
            }
            set
            {
                this.ocx.EnableContextMenu = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1044)]
        public virtual int CursorType
        {
            get
            {
                return this.ocx.CursorType;
            }
            set
            {
                this.ocx.CursorType = value;
            }
        }
        
        /// <summary>
        /// GetCodecURL, GetCodecDescription and GetCodecInstalled take a codec number, and none of
        /// them compares it with this count before calling the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1057)]
        public virtual int CodecCount
        {
            get
            {
                return this.ocx.CodecCount;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1056)]
        public virtual bool AllowChangeDisplaySize
        {
            get
            {
                return this.ocx.AllowChangeDisplaySize;
            }
            set
            {
                this.ocx.AllowChangeDisplaySize = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1059)]
        public virtual bool IsDurationValid
        {
            get
            {
                return this.ocx.IsDurationValid;
            }
        }
        
        /// <summary>
        /// Polled as a plain int, while PlayState below uses the MPPlayStateConstants enum. Reading
        /// either one is independent of the OpenStateChange and PlayStateChange events.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1061)]
        public virtual int OpenState
        {
            get
            {
                return this.ocx.OpenState;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1062)]
        public virtual bool SendOpenStateChangeEvents
        {
            get
            {
                return this.ocx.SendOpenStateChangeEvents;
            }
            set
            {
                this.ocx.SendOpenStateChangeEvents = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1063)]
        public virtual bool SendWarningEvents
        {
            get
            {
                return this.ocx.SendWarningEvents;
            }
            set
            {
                this.ocx.SendWarningEvents = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1064)]
        public virtual bool SendErrorEvents
        {
            get
            {
                return this.ocx.SendErrorEvents;
            }
            set
            {
                this.ocx.SendErrorEvents = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1068)]
        public virtual MediaPlayer.MPPlayStateConstants PlayState
        {
            get
            {
                return this.ocx.PlayState;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1069)]
        public virtual bool SendPlayStateChangeEvents
        {
            get
            {
                return this.ocx.SendPlayStateChangeEvents;
            }
            set
            {
                this.ocx.SendPlayStateChangeEvents = value;
            }
        }
        
        /// <summary>
        /// Typed with the interop enum, so values move as MPDisplaySizeConstants members in both
        /// directions without casting.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1032)]
        public virtual MediaPlayer.MPDisplaySizeConstants DisplaySize
        {
            get
            {
                return this.ocx.DisplaySize;
            }
            set
            {
                this.ocx.DisplaySize = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1020)]
        public virtual bool InvokeURLs
        {
            get
            {
                return this.ocx.InvokeURLs;
            }
            set
            {
                this.ocx.InvokeURLs = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1082)]
        public virtual string BaseURL
        {
            get
            {
                return this.ocx.BaseURL;
            }
            set
            {
                this.ocx.BaseURL = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1083)]
        public virtual string DefaultFrame
        {
            get
            {
                return this.ocx.DefaultFrame;
            }
            set
            {
                this.ocx.DefaultFrame = value;
            }
        }
        
        /// <summary>
        /// HasError, ErrorDescription and ErrorCode are polled from the control. The Error event
        /// carries only EventArgs, so a handler gets the details by reading these properties.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1065)]
        public virtual bool HasError
        {
            get
            {
                return this.ocx.HasError;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1066)]
        public virtual string ErrorDescription
        {
            get
            {
                return this.ocx.ErrorDescription;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1067)]
        public virtual int ErrorCode
        {
            get
            {
                return this.ocx.ErrorCode;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1045)]
        public virtual bool AnimationAtStart
        {
            get
            {
                return this.ocx.AnimationAtStart;
            }
            set
            {
                this.ocx.AnimationAtStart = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1022)]
        public virtual bool TransparentAtStart
        {
            get
            {
                return this.ocx.TransparentAtStart;
            }
            set
            {
                this.ocx.TransparentAtStart = value;
            }
        }
        
        /// <summary>
        /// Volume and Balance are plain ints forwarded without clamping, so any range rule belongs
        /// to the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(19)]
        public virtual int Volume
        {
            get
            {
                return this.ocx.Volume;
            }
            set
            {
                this.ocx.Volume = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(20)]
        public virtual int Balance
        {
            get
            {
                return this.ocx.Balance;
            }
            set
            {
                this.ocx.Balance = value;
            }
        }
        
        /// <summary>
        /// Polls the current state as MPReadyStateConstants; the ReadyStateChange event below is
        /// raised separately and does not update anything read here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-525)]
        public virtual MediaPlayer.MPReadyStateConstants ReadyState
        {
            get
            {
                return this.ocx.ReadyState;
            }
        }
        
        /// <summary>
        /// SelectionStart and SelectionEnd are set independently, and nothing here keeps the start
        /// before the end.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(15)]
        public virtual double SelectionStart
        {
            get
            {
                return this.ocx.SelectionStart;
            }
            set
            {
                this.ocx.SelectionStart = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(16)]
        public virtual double SelectionEnd
        {
            get
            {
                return this.ocx.SelectionEnd;
            }
            set
            {
                this.ocx.SelectionEnd = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(22)]
        public virtual bool ShowDisplay
        {
            get
            {
                return this.ocx.ShowDisplay;
            }
            set
            {
                this.ocx.ShowDisplay = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(23)]
        public virtual bool ShowControls
        {
            get
            {
                return this.ocx.ShowControls;
            }
            set
            {
                this.ocx.ShowControls = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(24)]
        public virtual bool ShowPositionControls
        {
            get
            {
                return this.ocx.ShowPositionControls;
            }
            set
            {
                this.ocx.ShowPositionControls = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(26)]
        public virtual bool ShowTracker
        {
            get
            {
                return this.ocx.ShowTracker;
            }
            set
            {
                this.ocx.ShowTracker = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(27)]
        public virtual bool EnablePositionControls
        {
            get
            {
                return this.ocx.EnablePositionControls;
            }
            set
            {
                this.ocx.EnablePositionControls = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(29)]
        public virtual bool EnableTracker
        {
            get
            {
                return this.ocx.EnableTracker;
            }
            set
            {
                this.ocx.EnableTracker = value;
            }
        }

        /// <summary>
        /// Unlike the other members, Enabled overrides the inherited Control property instead of
        /// declaring a new one, so code holding this object as a Control or AxHost also reaches
        /// this implementation. Browsable(true) keeps it in the property grid even though it is
        /// hidden from designer serialization.
        /// </summary>
        [Browsable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-514)]
        public override bool Enabled
        {
            // Reads from the hosted control only when ocx exists and AxHost's PropsValid() allows
            // property access. Right after construction, with ocx still null, it falls back to
            // base.Enabled.
            get
            {
                if (ocx != null && PropsValid())
                    return ocx.Enabled;
                return base.Enabled;
            }
            // The base value is written first, so Control's own enabled state updates even while
            // ocx is null; the control is told as well once it exists. A value set before
            // attachment is kept only in base, and this class does not push it to the control
            // later.
            set
            {
                base.Enabled = value;
                if (ocx != null)
                    ocx.Enabled = value;
            }
        }

        /// <summary>
        /// Colors are exchanged as the raw uint values the interface defines, not as
        /// System.Drawing.Color; no conversion happens here or in DisplayBackColor and
        /// VideoBorderColor.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(36)]
        public virtual uint DisplayForeColor
        {
            get
            {
                return this.ocx.DisplayForeColor;
            }
            set
            {
                this.ocx.DisplayForeColor = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(37)]
        public virtual uint DisplayBackColor
        {
            get
            {
                return this.ocx.DisplayBackColor;
            }
            set
            {
                this.ocx.DisplayBackColor = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(32)]
        public virtual MediaPlayer.MPDisplayModeConstants DisplayMode
        {
            get
            {
                return this.ocx.DisplayMode;
            }
            set
            {
                this.ocx.DisplayMode = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1103)]
        public virtual bool VideoBorder3D
        {
            get
            {
                return this.ocx.VideoBorder3D;
            }
            set
            {
                this.ocx.VideoBorder3D = value;
            }
        }
        
        /// <summary>
        /// Width is forwarded as an int unchanged. VideoBorder3D and VideoBorderColor are separate
        /// calls, and setting one does not touch the others here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1101)]
        public virtual int VideoBorderWidth
        {
            get
            {
                return this.ocx.VideoBorderWidth;
            }
            set
            {
                this.ocx.VideoBorderWidth = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1102)]
        public virtual uint VideoBorderColor
        {
            get
            {
                return this.ocx.VideoBorderColor;
            }
            set
            {
                this.ocx.VideoBorderColor = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1088)]
        public virtual bool ShowGotoBar
        {
            get
            {
                return this.ocx.ShowGotoBar;
            }
            set
            {
                this.ocx.ShowGotoBar = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1086)]
        public virtual bool ShowStatusBar
        {
            get
            {
                return this.ocx.ShowStatusBar;
            }
            set
            {
                this.ocx.ShowStatusBar = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1084)]
        public virtual bool ShowCaptioning
        {
            get
            {
                return this.ocx.ShowCaptioning;
            }
            set
            {
                this.ocx.ShowCaptioning = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1107)]
        public virtual bool ShowAudioControls
        {
            get
            {
                return this.ocx.ShowAudioControls;
            }
            set
            {
                this.ocx.ShowAudioControls = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1085)]
        public virtual string CaptioningID
        {
            get
            {
                return this.ocx.CaptioningID;
            }
            set
            {
                this.ocx.CaptioningID = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1089)]
        public virtual bool Mute
        {
            get
            {
                return this.ocx.Mute;
            }
            set
            {
                this.ocx.Mute = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1093)]
        public virtual bool CanPreview
        {
            get
            {
                return this.ocx.CanPreview;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1091)]
        public virtual bool PreviewMode
        {
            get
            {
                return this.ocx.PreviewMode;
            }
            set
            {
                this.ocx.PreviewMode = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1094)]
        public virtual bool HasMultipleItems
        {
            get
            {
                return this.ocx.HasMultipleItems;
            }
        }
        
        /// <summary>
        /// Language and AudioStream are int selectors forwarded as given, with no check against
        /// StreamCount or any list in this class.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1095)]
        public virtual int Language
        {
            get
            {
                return this.ocx.Language;
            }
            set
            {
                this.ocx.Language = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1096)]
        public virtual int AudioStream
        {
            get
            {
                return this.ocx.AudioStream;
            }
            set
            {
                this.ocx.AudioStream = value;
            }
        }
        
        /// <summary>
        /// SAMIStyle, SAMILang and SAMIFileName are independent string pass-throughs; this class
        /// imposes no order between setting the file and setting style or language.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1097)]
        public virtual string SAMIStyle
        {
            get
            {
                return this.ocx.SAMIStyle;
            }
            set
            {
                this.ocx.SAMIStyle = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1098)]
        public virtual string SAMILang
        {
            get
            {
                return this.ocx.SAMILang;
            }
            set
            {
                this.ocx.SAMILang = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1099)]
        public virtual string SAMIFileName
        {
            get
            {
                return this.ocx.SAMIFileName;
            }
            set
            {
                this.ocx.SAMIFileName = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1100)]
        public virtual int StreamCount
        {
            get
            {
                return this.ocx.StreamCount;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1106)]
        public virtual string ClientId
        {
            get
            {
                return this.ocx.ClientId;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1113)]
        public virtual int ConnectionSpeed
        {
            get
            {
                return this.ocx.ConnectionSpeed;
            }
        }
        
        /// <summary>
        /// Declared virtual rather than override, so it hides the AutoSize inherited from Control.
        /// Only references typed as AxMediaPlayer reach the player's value, while code using a
        /// base-class reference gets the inherited property.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-500)]
        public virtual bool AutoSize
        {
            get
            {
                return this.ocx.AutoSize;
            }
            set
            {
                this.ocx.AutoSize = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1108)]
        public virtual bool EnableFullScreenControls
        {
            get
            {
                return this.ocx.EnableFullScreenControls;
            }
            set
            {
                this.ocx.EnableFullScreenControls = value;
            }
        }
        
        /// <summary>
        /// ActiveMovie and NSPlay are returned as plain object, so callers must cast or use late
        /// binding to do anything with them.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1109)]
        public virtual object ActiveMovie
        {
            get
            {
                return this.ocx.ActiveMovie;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1110)]
        public virtual object NSPlay
        {
            get
            {
                return this.ocx.NSPlay;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1112)]
        public virtual bool WindowlessVideo
        {
            get
            {
                return this.ocx.WindowlessVideo;
            }
            set
            {
                this.ocx.WindowlessVideo = value;
            }
        }
        
        /// <summary>
        /// Browsable(false) keeps DVD out of the property grid. The getter returns the interface
        /// object the control hands back, without wrapping it.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1500)]
        public virtual MediaPlayer.IMediaPlayerDvd DVD
        {
            get
            {
                return this.ocx.DVD;
            }
        }
        
        /// <summary>
        /// Read-only count. SetCurrentEntry, GetMediaParameterName and GetMediaParameter never
        /// compare their entry argument with it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(2030)]
        public virtual int EntryCount
        {
            get
            {
                return this.ocx.EntryCount;
            }
        }

        /// <summary>
        /// Each event below is invoked only by its matching RaiseOn method in this class.
        /// Subscribing connects nothing to the control by itself, because the single COM connection
        /// for all of them is made in CreateSink.
        /// </summary>
        public event _MediaPlayerEvents_ReadyStateChangeEventHandler ReadyStateChange;

        /// <summary>
        /// DisplayModeChange, NewStream and Error use plain EventHandler, so they carry no data
        /// beyond the sender and an EventArgs.
        /// </summary>
        public event EventHandler DisplayModeChange;

        public event _MediaPlayerEvents_PositionChangeEventHandler PositionChange;

        public event _MediaPlayerEvents_DisconnectEventHandler Disconnect;

        public event EventHandler NewStream;

        public event _MediaPlayerEvents_WarningEventHandler Warning;

        public event _MediaPlayerEvents_MarkerHitEventHandler MarkerHit;

        public event EventHandler Error;

        public event _MediaPlayerEvents_BufferingEventHandler Buffering;

        public event _MediaPlayerEvents_ScriptCommandEventHandler ScriptCommand;

        public event _MediaPlayerEvents_PlayStateChangeEventHandler PlayStateChange;

        public event _MediaPlayerEvents_OpenStateChangeEventHandler OpenStateChange;

        public event _MediaPlayerEvents_DblClickEventHandler DblClick;

        /// <summary>
        /// ClickEvent, MouseUpEvent, MouseDownEvent, MouseMoveEvent, KeyPressEvent, KeyUpEvent and
        /// KeyDownEvent carry an Event suffix, which keeps them apart from Control's inherited
        /// Click, MouseUp, MouseDown, MouseMove, KeyPress, KeyUp and KeyDown. Handlers attached to
        /// the inherited events are not invoked by the raise methods here.
        /// </summary>
        public event _MediaPlayerEvents_ClickEventHandler ClickEvent;

        public event _MediaPlayerEvents_MouseUpEventHandler MouseUpEvent;

        public event _MediaPlayerEvents_MouseDownEventHandler MouseDownEvent;

        public event _MediaPlayerEvents_MouseMoveEventHandler MouseMoveEvent;

        public event _MediaPlayerEvents_KeyPressEventHandler KeyPressEvent;

        public event _MediaPlayerEvents_KeyUpEventHandler KeyUpEvent;

        public event _MediaPlayerEvents_KeyDownEventHandler KeyDownEvent;

        public event _MediaPlayerEvents_EndOfStreamEventHandler EndOfStream;

        public event _MediaPlayerEvents_DVDNotifyEventHandler DVDNotify;

        /// <summary>
        /// Passes the enum value through unchanged; whatever dialog appears is produced by the
        /// control.
        /// </summary>
        public virtual void ShowDialog(MediaPlayer.MPShowDialogConstants mpDialogIndex)
        {
            this.ocx.ShowDialog(mpDialogIndex);
        }
        
        public virtual void SetCurrentEntry(int entryNumber)
        {
            this.ocx.SetCurrentEntry(entryNumber);
        }
        
        public virtual int GetCurrentEntry()
        {
            return this.ocx.GetCurrentEntry();
        }
        
        /// <summary>
        /// Both entryNum and index go straight to the control, with no bounds check against
        /// EntryCount in this class.
        /// </summary>
        public virtual string GetMediaParameterName(int entryNum, int index)
        {
            return this.ocx.GetMediaParameterName(entryNum, index);
        }
        
        public virtual string GetMediaParameter(int entryNum, string bstrParameterName)
        {
            return this.ocx.GetMediaParameter(entryNum, bstrParameterName);
        }
        
        /// <summary>
        /// The stream-number methods here and below forward streamNum without comparing it with
        /// StreamCount.
        /// </summary>
        public virtual bool GetStreamSelected(int streamNum)
        {
            return this.ocx.GetStreamSelected(streamNum);
        }
        
        public virtual int GetStreamGroup(int streamNum)
        {
            return this.ocx.GetStreamGroup(streamNum);
        }
        
        public virtual string GetStreamName(int streamNum)
        {
            return this.ocx.GetStreamName(streamNum);
        }
        
        /// <summary>
        /// FastReverse and FastForward call the control directly, without checking CanScan or
        /// AllowScan first.
        /// </summary>
        public virtual void FastReverse()
        {
            this.ocx.FastReverse();
        }
        
        public virtual void FastForward()
        {
            this.ocx.FastForward();
        }
        
        public virtual void StreamSelect(int streamNum)
        {
            this.ocx.StreamSelect(streamNum);
        }
        
        public virtual void Previous()
        {
            this.ocx.Previous();
        }
        
        public virtual void Next()
        {
            this.ocx.Next();
        }
        
        public virtual bool IsSoundCardEnabled()
        {
            return this.ocx.IsSoundCardEnabled();
        }
        
        /// <summary>
        /// Forwards the string exactly as given. This path is separate from assigning the FileName
        /// property.
        /// </summary>
        public virtual void Open(string bstrFileName)
        {
            this.ocx.Open(bstrFileName);
        }
        
        public virtual void Cancel()
        {
            this.ocx.Cancel();
        }
        
        public virtual string GetMediaInfoString(MediaPlayer.MPMediaInfoType mediaInfoType)
        {
            return this.ocx.GetMediaInfoString(mediaInfoType);
        }
        
        public virtual string GetMoreInfoURL(MediaPlayer.MPMoreInfoType moreInfoType)
        {
            return this.ocx.GetMoreInfoURL(moreInfoType);
        }
        
        public virtual string GetCodecURL(int codecNum)
        {
            return this.ocx.GetCodecURL(codecNum);
        }
        
        public virtual string GetCodecDescription(int codecNum)
        {
            return this.ocx.GetCodecDescription(codecNum);
        }
        
        public virtual bool GetCodecInstalled(int codecNum)
        {
            return this.ocx.GetCodecInstalled(codecNum);
        }
        
        public virtual void AboutBox()
        {
            this.ocx.AboutBox();
        }
        
        /// <summary>
        /// GetMarkerName and GetMarkerTime forward the marker number unchanged; the time comes back
        /// as the double the control returns.
        /// </summary>
        public virtual string GetMarkerName(int markerNum)
        {
            return this.ocx.GetMarkerName(markerNum);
        }
        
        public virtual double GetMarkerTime(int markerNum)
        {
            return this.ocx.GetMarkerTime(markerNum);
        }
        
        /// <summary>
        /// Pause, Stop and Play return as soon as the interface call returns. Any resulting state
        /// is visible only through PlayState or the PlayStateChange event, not through a return
        /// value.
        /// </summary>
        public virtual void Pause()
        {
            this.ocx.Pause();
        }
        
        public virtual void Stop()
        {
            this.ocx.Stop();
        }
        
        public virtual void Play()
        {
            this.ocx.Play();
        }

        /// <summary>
        /// AxHost calls this to hook up events. It reads ocx, so it relies on AttachInterfaces
        /// having assigned it first.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The sink is given this control, whose internal RaiseOn methods are the only
                // places in this class where the public events are invoked.
                this.eventMulticaster = new AxMediaPlayerEventMulticaster(this);
                // ConnectionPointCookie finds the _MediaPlayerEvents connection point on ocx and
                // advises the sink to it, and the result is stored so DetachSink can end that
                // connection. Any exception in this block is caught and ignored, which leaves
                // cookie unassigned and no notifications flowing from the control.
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(MediaPlayer._MediaPlayerEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this to end the connection made in CreateSink.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // Disconnect removes the sink from the connection point. If cookie was never
                // assigned, this throws NullReferenceException, which the empty catch absorbs so
                // teardown continues.
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this once the ActiveX object exists, so the typed interface is ready before
        /// CreateSink uses it.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // The cast queries the object for IMediaPlayer2. If the object does not support
                // that interface, the exception is caught and ocx keeps its previous value, which
                // is null on the first call.
                this.ocx = ((MediaPlayer.IMediaPlayer2)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// The pattern shared by every RaiseOn method: internal so only this assembly can call it,
        /// a null check so nothing happens when no handler is attached, and a direct invoke passing
        /// sender and e unchanged. Handlers therefore receive whatever sender the caller chose, not
        /// necessarily this control, and an exception thrown by a handler propagates back to that
        /// caller.
        /// </summary>
        internal void RaiseOnReadyStateChange(object sender, _MediaPlayerEvents_ReadyStateChangeEvent e)
        {
            if ((this.ReadyStateChange != null))
            {
                this.ReadyStateChange(sender, e);
            }
        }

        /// <summary>
        /// The EventArgs instance is forwarded exactly as received, so it may be EventArgs.Empty or
        /// any other object the caller supplies.
        /// </summary>
        internal void RaiseOnDisplayModeChange(object sender, EventArgs e)
        {
            if ((this.DisplayModeChange != null))
            {
                this.DisplayModeChange(sender, e);
            }
        }

        internal void RaiseOnPositionChange(object sender, _MediaPlayerEvents_PositionChangeEvent e)
        {
            if ((this.PositionChange != null))
            {
                this.PositionChange(sender, e);
            }
        }

        internal void RaiseOnDisconnect(object sender, _MediaPlayerEvents_DisconnectEvent e)
        {
            if ((this.Disconnect != null))
            {
                this.Disconnect(sender, e);
            }
        }

        internal void RaiseOnNewStream(object sender, EventArgs e)
        {
            if ((this.NewStream != null))
            {
                this.NewStream(sender, e);
            }
        }

        /// <summary>
        /// Raising Error changes no state here; HasError, ErrorCode and ErrorDescription are still
        /// read live from the control.
        /// </summary>
        internal void RaiseOnError(object sender, EventArgs e)
        {
            if ((this.Error != null))
            {
                this.Error(sender, e);
            }
        }

        internal void RaiseOnWarning(object sender, _MediaPlayerEvents_WarningEvent e)
        {
            if ((this.Warning != null))
            {
                this.Warning(sender, e);
            }
        }

        internal void RaiseOnMarkerHit(object sender, _MediaPlayerEvents_MarkerHitEvent e)
        {
            if ((this.MarkerHit != null))
            {
                this.MarkerHit(sender, e);
            }
        }

        internal void RaiseOnBuffering(object sender, _MediaPlayerEvents_BufferingEvent e)
        {
            if ((this.Buffering != null))
            {
                this.Buffering(sender, e);
            }
        }

        internal void RaiseOnScriptCommand(object sender, _MediaPlayerEvents_ScriptCommandEvent e)
        {
            if ((this.ScriptCommand != null))
            {
                this.ScriptCommand(sender, e);
            }
        }

        internal void RaiseOnPlayStateChange(object sender, _MediaPlayerEvents_PlayStateChangeEvent e)
        {
            if ((this.PlayStateChange != null))
            {
                this.PlayStateChange(sender, e);
            }
        }

        internal void RaiseOnOpenStateChange(object sender, _MediaPlayerEvents_OpenStateChangeEvent e)
        {
            if ((this.OpenStateChange != null))
            {
                this.OpenStateChange(sender, e);
            }
        }

        internal void RaiseOnDblClick(object sender, _MediaPlayerEvents_DblClickEvent e)
        {
            if ((this.DblClick != null))
            {
                this.DblClick(sender, e);
            }
        }

        /// <summary>
        /// Invokes only ClickEvent; Control's inherited Click event is never raised by this method.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, _MediaPlayerEvents_ClickEvent e)
        {
            if ((this.ClickEvent != null))
            {
                this.ClickEvent(sender, e);
            }
        }

        internal void RaiseOnMouseUpEvent(object sender, _MediaPlayerEvents_MouseUpEvent e)
        {
            if ((this.MouseUpEvent != null))
            {
                this.MouseUpEvent(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, _MediaPlayerEvents_MouseDownEvent e)
        {
            if ((this.MouseDownEvent != null))
            {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, _MediaPlayerEvents_MouseMoveEvent e)
        {
            if ((this.MouseMoveEvent != null))
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        internal void RaiseOnKeyPressEvent(object sender, _MediaPlayerEvents_KeyPressEvent e)
        {
            if ((this.KeyPressEvent != null))
            {
                this.KeyPressEvent(sender, e);
            }
        }

        internal void RaiseOnKeyUpEvent(object sender, _MediaPlayerEvents_KeyUpEvent e)
        {
            if ((this.KeyUpEvent != null))
            {
                this.KeyUpEvent(sender, e);
            }
        }

        internal void RaiseOnKeyDownEvent(object sender, _MediaPlayerEvents_KeyDownEvent e)
        {
            if ((this.KeyDownEvent != null))
            {
                this.KeyDownEvent(sender, e);
            }
        }

        /// <summary>
        /// Same pattern as the others, forwarding the EndOfStream arguments without inspecting
        /// them.
        /// </summary>
        internal void RaiseOnEndOfStream(object sender, _MediaPlayerEvents_EndOfStreamEvent e)
        {
            if ((this.EndOfStream != null))
            {
                this.EndOfStream(sender, e);
            }
        }

        /// <summary>
        /// The last raise method; like the rest it returns without effect when DVDNotify has no
        /// subscribers.
        /// </summary>
        internal void RaiseOnDVDNotify(object sender, _MediaPlayerEvents_DVDNotifyEvent e)
        {
            if ((this.DVDNotify != null))
            {
                this.DVDNotify(sender, e);
            }
        }
    }
}

#pragma warning restore 1591
