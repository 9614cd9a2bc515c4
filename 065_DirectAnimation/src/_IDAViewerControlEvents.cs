namespace DirectAnimation
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The viewer controls' outgoing (source) interface, implemented by their sink helper; its
    /// interface id is the one DAViewerControl and DAViewerControlWindowed ask the connection point
    /// container for. The dispatch ids of its events are not known here.
    /// </summary>
    [ComImport, Guid("3584F274-61EA-11D2-8BD9-00C04FC2F51D"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IDAViewerControlEvents
    {
        [PreserveSig]
        void Resume();

        [PreserveSig]
        void Pause();

        [PreserveSig]
        void Stop();

        [PreserveSig]
        void Error(int a, [MarshalAs(UnmanagedType.BStr)] string b);

        [PreserveSig]
        void KeyDown(int a, int b);

        [PreserveSig]
        void KeyUp(int a, int b);

        [PreserveSig]
        void KeyPress(int a);

        [PreserveSig]
        void Click();

        [PreserveSig]
        void MouseMove(int a, int b, int c, int d);

        [PreserveSig]
        void MouseDown(int a, int b, int c, int d);

        [PreserveSig]
        void MouseUp(int a, int b, int c, int d);

        [PreserveSig]
        void Start();
    }
}
