/*
 * Declares the player's properties and methods as a dual interface, so a member can be reached
 * either by its DispId through IDispatch or by its slot in the method table. For the table route
 * the order of declaration is part of the layout, so moving, inserting or removing a member shifts
 * every member after it; for the dispatch route only the DispIds count. Properties with only a
 * getter cannot be assigned from C#, while those with set can.
 */
namespace MediaPlayer
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The player's own interface, with the members the AxMediaPlayer host reaches through it. Each
    /// DispId is the one the host gives the same member.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface IMediaPlayer2
    {
        /// <summary>
        /// The ids do not rise with declaration order: CurrentPosition (1027) precedes Duration
        /// (1003); only each id's match with the player matters for dispatch.
        /// </summary>
        [DispId(1027)]
        double CurrentPosition { get; set; }
        [DispId(1003)]
        double Duration { get; }
        [DispId(1001)]
        int ImageSourceWidth { get; }
        [DispId(1002)]
        int ImageSourceHeight { get; }
        [DispId(1010)]
        int MarkerCount { get; }
        [DispId(1011)]
        bool CanScan { get; }
        [DispId(1012)]
        bool CanSeek { get; }
        [DispId(1047)]
        bool CanSeekToMarkers { get; }
        [DispId(1029)]
        int CurrentMarker { get; set; }
        [DispId(1026)]
        string FileName { get; set; }
        [DispId(1009)]
        string SourceLink { get; }
        /// <summary>
        /// CreationDate comes back as a System.DateTime rather than as a number or a string.
        /// </summary>
        [DispId(1036)]
        System.DateTime CreationDate { get; }
        [DispId(1038)]
        string ErrorCorrection { get; }
        [DispId(1037)]
        int Bandwidth { get; }
        [DispId(1060)]
        int SourceProtocol { get; }
        [DispId(1039)]
        int ReceivedPackets { get; }
        [DispId(1040)]
        int RecoveredPackets { get; }
        [DispId(1041)]
        int LostPackets { get; }
        [DispId(1042)]
        int ReceptionQuality { get; }
        [DispId(1043)]
        int BufferingCount { get; }
        [DispId(1058)]
        bool IsBroadcast { get; }
        [DispId(1080)]
        int BufferingProgress { get; }
        [DispId(1050)]
        string ChannelName { get; }
        [DispId(1051)]
        string ChannelDescription { get; }
        [DispId(1052)]
        string ChannelURL { get; }
        [DispId(1053)]
        string ContactAddress { get; }
        [DispId(1054)]
        string ContactPhone { get; }
        [DispId(1055)]
        string ContactEmail { get; }
        [DispId(1070)]
        double BufferingTime { get; set; }
        [DispId(1017)]
        bool AutoStart { get; set; }
        [DispId(1018)]
        bool AutoRewind { get; set; }
        [DispId(1028)]
        double Rate { get; set; }
        [DispId(1013)]
        bool SendKeyboardEvents { get; set; }
        [DispId(1014)]
        bool SendMouseClickEvents { get; set; }
        [DispId(1015)]
        bool SendMouseMoveEvents { get; set; }
        [DispId(1030)]
        int PlayCount { get; set; }
        [DispId(1025)]
        bool ClickToPlay { get; set; }
        [DispId(1035)]
        bool AllowScan { get; set; }
        [DispId(1021)]
        bool EnableContextMenu { get; set; }
        [DispId(1044)]
        int CursorType { get; set; }
        [DispId(1057)]
        int CodecCount { get; }
        [DispId(1056)]
        bool AllowChangeDisplaySize { get; set; }
        [DispId(1059)]
        bool IsDurationValid { get; }
        [DispId(1061)]
        int OpenState { get; }
        [DispId(1062)]
        bool SendOpenStateChangeEvents { get; set; }
        [DispId(1063)]
        bool SendWarningEvents { get; set; }
        [DispId(1064)]
        bool SendErrorEvents { get; set; }
        [DispId(1068)]
        MPPlayStateConstants PlayState { get; }
        [DispId(1069)]
        bool SendPlayStateChangeEvents { get; set; }
        [DispId(1032)]
        MPDisplaySizeConstants DisplaySize { get; set; }
        [DispId(1020)]
        bool InvokeURLs { get; set; }
        [DispId(1082)]
        string BaseURL { get; set; }
        [DispId(1083)]
        string DefaultFrame { get; set; }
        [DispId(1065)]
        bool HasError { get; }
        [DispId(1066)]
        string ErrorDescription { get; }
        [DispId(1067)]
        int ErrorCode { get; }
        [DispId(1045)]
        bool AnimationAtStart { get; set; }
        [DispId(1022)]
        bool TransparentAtStart { get; set; }
        /// <summary>
        /// Volume and Balance, like the other members with two-digit ids, use a low range apart
        /// from the ids of 1000 and up.
        /// </summary>
        [DispId(19)]
        int Volume { get; set; }
        [DispId(20)]
        int Balance { get; set; }
        /// <summary>
        /// The negative ids here, on ReadyState, Enabled and AutoSize, are standard stock dispatch
        /// ids, so these members answer to the same ids as the stock properties of other controls;
        /// Imci's Enabled instead uses the control's own id 52.
        /// </summary>
        [DispId(-525)]
        MPReadyStateConstants ReadyState { get; }
        [DispId(15)]
        double SelectionStart { get; set; }
        [DispId(16)]
        double SelectionEnd { get; set; }
        [DispId(22)]
        bool ShowDisplay { get; set; }
        [DispId(23)]
        bool ShowControls { get; set; }
        [DispId(24)]
        bool ShowPositionControls { get; set; }
        [DispId(26)]
        bool ShowTracker { get; set; }
        [DispId(27)]
        bool EnablePositionControls { get; set; }
        [DispId(29)]
        bool EnableTracker { get; set; }
        [DispId(-514)]
        bool Enabled { get; set; }
        /// <summary>
        /// Colors are unsigned 32-bit values, so a value with the top bit set fits without going
        /// negative.
        /// </summary>
        [DispId(36)]
        uint DisplayForeColor { get; set; }
        [DispId(37)]
        uint DisplayBackColor { get; set; }
        [DispId(32)]
        MPDisplayModeConstants DisplayMode { get; set; }
        [DispId(1103)]
        bool VideoBorder3D { get; set; }
        [DispId(1101)]
        int VideoBorderWidth { get; set; }
        [DispId(1102)]
        uint VideoBorderColor { get; set; }
        [DispId(1088)]
        bool ShowGotoBar { get; set; }
        [DispId(1086)]
        bool ShowStatusBar { get; set; }
        [DispId(1084)]
        bool ShowCaptioning { get; set; }
        [DispId(1107)]
        bool ShowAudioControls { get; set; }
        [DispId(1085)]
        string CaptioningID { get; set; }
        [DispId(1089)]
        bool Mute { get; set; }
        [DispId(1093)]
        bool CanPreview { get; }
        [DispId(1091)]
        bool PreviewMode { get; set; }
        [DispId(1094)]
        bool HasMultipleItems { get; }
        [DispId(1095)]
        int Language { get; set; }
        [DispId(1096)]
        int AudioStream { get; set; }
        [DispId(1097)]
        string SAMIStyle { get; set; }
        [DispId(1098)]
        string SAMILang { get; set; }
        [DispId(1099)]
        string SAMIFileName { get; set; }
        [DispId(1100)]
        int StreamCount { get; }
        [DispId(1106)]
        string ClientId { get; }
        [DispId(1113)]
        int ConnectionSpeed { get; }
        [DispId(-500)]
        bool AutoSize { get; set; }
        [DispId(1108)]
        bool EnableFullScreenControls { get; set; }
        /// <summary>
        /// ActiveMovie and NSPlay are typed object, so a caller must cast or bind late to use what
        /// they return.
        /// </summary>
        [DispId(1109)]
        object ActiveMovie { get; }
        [DispId(1110)]
        object NSPlay { get; }
        [DispId(1112)]
        bool WindowlessVideo { get; set; }
        /// <summary>
        /// IMediaPlayerDvd declares no members, so using what DVD returns needs a cast to some
        /// other type or late binding.
        /// </summary>
        [DispId(1500)]
        IMediaPlayerDvd DVD { get; }
        [DispId(2030)]
        int EntryCount { get; }
        /// <summary>
        /// MPShowDialogConstants has no named members, so callers pass an integer cast to it.
        /// </summary>
        void ShowDialog(MPShowDialogConstants mpDialogIndex);
        /// <summary>
        /// SetCurrentEntry takes an entry number as an int and GetCurrentEntry returns one;
        /// GetMediaParameterName and GetMediaParameter take an entry number as their first
        /// argument.
        /// </summary>
        void SetCurrentEntry(int entryNumber);
        int GetCurrentEntry();
        string GetMediaParameterName(int entryNum, int index);
        string GetMediaParameter(int entryNum, string bstrParameterName);
        /// <summary>
        /// GetStreamSelected, GetStreamGroup, GetStreamName and StreamSelect all take the same kind
        /// of argument, a stream number as an int.
        /// </summary>
        bool GetStreamSelected(int streamNum);
        int GetStreamGroup(int streamNum);
        string GetStreamName(int streamNum);
        void FastReverse();
        void FastForward();
        void StreamSelect(int streamNum);
        void Previous();
        void Next();
        bool IsSoundCardEnabled();
        void Open(string bstrFileName);
        void Cancel();
        /// <summary>
        /// GetMediaInfoString and GetMoreInfoURL take enums with no named members, so each argument
        /// is a cast integer.
        /// </summary>
        string GetMediaInfoString(MPMediaInfoType mediaInfoType);
        string GetMoreInfoURL(MPMoreInfoType moreInfoType);
        string GetCodecURL(int codecNum);
        string GetCodecDescription(int codecNum);
        bool GetCodecInstalled(int codecNum);
        void AboutBox();
        string GetMarkerName(int markerNum);
        double GetMarkerTime(int markerNum);
        /// <summary>
        /// Pause, Stop and Play come last in the table; as with every member, adding one before
        /// them would move their slots.
        /// </summary>
        void Pause();
        void Stop();
        void Play();
    }

    /// <summary>
    /// The player's DVD interface, which the host hands on as its DVD property; nothing here calls
    /// a member of it.
    /// </summary>
    public interface IMediaPlayerDvd
    {
    }

    /// <summary>
    /// The enumerations below carry the player's own values, which callers pass or compare as they
    /// come; nothing in these samples names one.
    /// </summary>
    public enum MPPlayStateConstants
    {
    }

    /// <summary>
    /// Like MPPlayStateConstants, this enum names no values, yet a variable of it can hold any int,
    /// including what the player returns; its default is 0.
    /// </summary>
    public enum MPDisplaySizeConstants
    {
    }

    public enum MPReadyStateConstants
    {
    }

    public enum MPDisplayModeConstants
    {
    }

    public enum MPShowDialogConstants
    {
    }

    public enum MPMediaInfoType
    {
    }

    public enum MPMoreInfoType
    {
    }
}
