/*
 * Declares the control's properties and its three methods as a dispatch-only interface, so every
 * call from managed code becomes an IDispatch invoke keyed by the member's DispId rather than a
 * slot in a method table. The order of declaration therefore carries no meaning, and the ids need
 * not rise with it; what must hold is that each DispId matches the one the control itself uses for
 * that member.
 */
namespace MCI
{
    using System;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// The control's properties and methods as AxMMControl uses them. Its interface id is not
    /// known here, so it is declared as a plain dispatch interface: each member goes by the
    /// dispatch id AxMMControl gives it.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Imci {
        
        /// <summary>
        /// DeviceType comes first yet carries id 21, while ids 2 to 20 follow it; for a dispatch
        /// interface this is harmless, since lookup is by id alone.
        /// </summary>
        [DispId(21)]
        string DeviceType { get; set; }
        
        [DispId(2)]
        bool AutoEnable { get; set; }
        
        [DispId(3)]
        bool PrevVisible { get; set; }
        
        [DispId(4)]
        bool NextVisible { get; set; }
        
        [DispId(5)]
        bool PlayVisible { get; set; }
        
        [DispId(6)]
        bool PauseVisible { get; set; }
        
        [DispId(7)]
        bool BackVisible { get; set; }
        
        [DispId(8)]
        bool StepVisible { get; set; }
        
        [DispId(9)]
        bool StopVisible { get; set; }
        
        [DispId(10)]
        bool RecordVisible { get; set; }
        
        [DispId(11)]
        bool EjectVisible { get; set; }
        
        [DispId(12)]
        bool PrevEnabled { get; set; }
        
        [DispId(13)]
        bool NextEnabled { get; set; }
        
        [DispId(14)]
        bool PlayEnabled { get; set; }
        
        [DispId(15)]
        bool PauseEnabled { get; set; }
        
        [DispId(16)]
        bool BackEnabled { get; set; }
        
        [DispId(17)]
        bool StepEnabled { get; set; }
        
        [DispId(18)]
        bool StopEnabled { get; set; }
        
        [DispId(19)]
        bool RecordEnabled { get; set; }
        
        [DispId(20)]
        bool EjectEnabled { get; set; }
        
        [DispId(22)]
        string FileName { get; set; }
        
        [DispId(23)]
        string Command { get; set; }
        
        [DispId(24)]
        bool Notify { get; set; }
        
        [DispId(25)]
        bool Wait { get; set; }
        
        [DispId(26)]
        bool Shareable { get; set; }
        
        [DispId(27)]
        OrientationConstants Orientation { get; set; }
        
        [DispId(28)]
        string ErrorMessage { get; set; }
        
        [DispId(29)]
        int From { get; set; }
        
        [DispId(30)]
        int To { get; set; }
        
        [DispId(31)]
        bool CanEject { get; set; }
        
        [DispId(32)]
        bool CanPlay { get; set; }
        
        [DispId(33)]
        bool CanRecord { get; set; }
        
        [DispId(34)]
        bool CanStep { get; set; }
        
        [DispId(35)]
        int Mode { get; set; }
        
        [DispId(36)]
        int Length { get; set; }
        
        [DispId(37)]
        int Position { get; set; }
        
        [DispId(38)]
        int Start { get; set; }
        
        [DispId(39)]
        int TimeFormat { get; set; }
        
        [DispId(40)]
        bool Silent { get; set; }
        
        [DispId(41)]
        int Track { get; set; }
        
        [DispId(42)]
        int Tracks { get; set; }
        
        [DispId(43)]
        int TrackLength { get; set; }
        
        [DispId(44)]
        int TrackPosition { get; set; }
        
        [DispId(45)]
        short UpdateInterval { get; set; }
        
        [DispId(46)]
        bool UsesWindows { get; set; }
        
        [DispId(47)]
        int Frames { get; set; }
        
        [DispId(48)]
        RecordModeConstants RecordMode { get; set; }
        
        [DispId(49)]
        int hWndDisplay { get; set; }
        
        [DispId(50)]
        short NotifyValue { get; set; }
        
        [DispId(51)]
        string NotifyMessage { get; set; }
        
        [DispId(52)]
        bool Enabled { get; set; }
        
        /// <summary>
        /// Negative ids, here and on hWnd, Refresh and AboutBox, are the standard stock dispatch
        /// ids that OLE reserves for common control members, not part of the control's own
        /// numbering.
        /// </summary>
        [DispId(-504)]
        BorderStyleConstants BorderStyle { get; set; }
        
        [DispId(53)]
        short Error { get; set; }
        
        [DispId(54)]
        short DeviceID { get; set; }
        
        [DispId(1)]
        MousePointerConstants MousePointer { get; set; }
        
        /// <summary>
        /// The icon is exchanged as an OLE picture object from the stdole library, not as a managed
        /// image type.
        /// </summary>
        [DispId(55)]
        stdole.IPictureDisp MouseIcon { get; set; }
        
        [DispId(-515)]
        int hWnd { get; set; }
        
        /// <summary>
        /// Id 0 is the dispatch default value, so a late-bound read or write of the control itself,
        /// with no member name, lands on this property rather than on Command with its id 23.
        /// </summary>
        [DispId(0)]
        string _Command { get; set; }
        
        [DispId(1551)]
        OLEDropConstants OLEDropMode { get; set; }
        
        void OLEDrag();
        
        /// <summary>
        /// Refresh and AboutBox take no arguments and return nothing, so each invoke sends an empty
        /// argument list.
        /// </summary>
        [DispId(-550)]
        void Refresh();
        
        [DispId(-552)]
        void AboutBox();
    }
}
