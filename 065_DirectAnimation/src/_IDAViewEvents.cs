namespace DirectAnimation
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The view's outgoing (source) interface, implemented by its sink helper; its interface id is
    /// the one DAView.Init_IDAViewEvents asks the connection point container for. The dispatch ids
    /// of its events are not known here.
    /// </summary>
    [ComImport, Guid("89131312-7806-11D2-8BEE-00C04FC2F51D"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IDAViewEvents
    {
        [PreserveSig]
        void Error(int a, [MarshalAs(UnmanagedType.BStr)] string b);

        [PreserveSig]
        void Resume();

        [PreserveSig]
        void Pause();

        [PreserveSig]
        void OnFocus(bool a);

        [PreserveSig]
        void OnKey(double a, int b, bool c, int d);

        [PreserveSig]
        void OnMouseButton(double a, int b, int c, int d, bool e, int f);

        [PreserveSig]
        void OnMouseMove(double a, int b, int c, int d);

        [PreserveSig]
        void Stop();

        [PreserveSig]
        void Start();
    }
}
