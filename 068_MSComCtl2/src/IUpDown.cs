using System.Runtime.InteropServices;

namespace MSComCtl2
{
    /// <summary>
    /// The UpDown control's properties and methods as AxUpDown uses them. Its interface id is not
    /// known here, so it is declared as a plain dispatch interface: each member goes by the
    /// dispatch id the wrapper gives it.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IUpDown
    {
        [DispId(1)]
        short Acceleration { get; set; }

        [DispId(2)]
        AlignmentConstants Alignment { get; set; }

        [DispId(3)]
        bool AutoBuddy { get; set; }

        [DispId(4)]
        object BuddyControl { get; set; }

        [DispId(11)]
        object BuddyProperty { get; set; }

        [DispId(-514)]
        bool Enabled { get; set; }

        [DispId(5)]
        int Increment { get; set; }

        [DispId(6)]
        int Max { get; set; }

        [DispId(7)]
        int Min { get; set; }

        [DispId(8)]
        OrientationConstants Orientation { get; set; }

        [DispId(9)]
        bool SyncBuddy { get; set; }

        [DispId(10)]
        bool Wrap { get; set; }

        [DispId(1551)]
        OLEDropConstants OLEDropMode { get; set; }

        [DispId(0)]
        int Value { get; set; }

        [DispId(-515)]
        int hWnd { get; }

        [DispId(-552)]
        void AboutBox();

        void OLEDrag();
    }
}
