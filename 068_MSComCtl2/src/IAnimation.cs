using System.Runtime.InteropServices;

namespace MSComCtl2
{
    /// <summary>
    /// The Animation control's properties and methods as AxAnimation uses them. Its interface id is
    /// not known here, so it is declared as a plain dispatch interface: each member goes by the
    /// dispatch id the wrapper gives it.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IAnimation
    {
        [DispId(1)]
        bool AutoPlay { get; set; }

        [DispId(2)]
        BackStyleConstants BackStyle { get; set; }

        [DispId(3)]
        bool Center { get; set; }

        [DispId(-514)]
        bool Enabled { get; set; }

        [DispId(-515)]
        int hWnd { get; }

        [DispId(-501)]
        uint BackColor { get; set; }

        [DispId(1551)]
        OLEDropConstants OLEDropMode { get; set; }

        void OLEDrag();

        [DispId(-552)]
        void AboutBox();

        void Stop();

        void Play([Optional] object varRepeatCount, [Optional] object varStartFrame, [Optional] object varEndFrame);

        void Open(string bstrFilename);

        void Close();
    }
}
