namespace MediaPlayer
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The radio's player interface, shared by __RadioPlayer and __RadioServer, with the same
    /// signatures and DispIds as their members.
    /// </summary>
    public interface IRadioPlayer
    {
        [DispId(0x11)]
        void BindRadioMemory();
        [DispId(0x12)]
        void ReleaseRadio();
        [DispId(4)]
        int RegisterWindow([In] int __MIDL_0012, [In] uint dwMessage, [In] uint dwCodeSet);
        [DispId(5)]
        int RegisterEvent([In, MarshalAs(UnmanagedType.BStr)] string bszEvent);
        [DispId(6)]
        void Unregister([In] int lRegister);
        [DispId(7)]
        void Play();
        [DispId(8)]
        void Stop();
        [DispId(9)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetSection();
        [DispId(11)]
        void GetStatus(out int plVolume, out int pfMute, out int pfPlay, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0013, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0014, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0015, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0016, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0017, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0018, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0019);
        [DispId(0x13)]
        void GetState(out int plOpenState, out int pfBuffering, out int plBufferingPercent, out int plQuality);
        [DispId(0x14)]
        int GetInstanceCount();
    }

    /// <summary>
    /// The radio server as __RadioPlayer reaches it, through vtable slots only (no DispIds).
    /// </summary>
    public interface IRadioServer
    {
        [return: MarshalAs(UnmanagedType.Interface)]
        IRadioPlayer BindToRadio([In, MarshalAs(UnmanagedType.BStr)] string wszRadio);
        void IsRadioExists([In, MarshalAs(UnmanagedType.BStr)] string wszRadio);
        void LaunchStandardUrl([In, MarshalAs(UnmanagedType.BStr)] string bszUrl, [In, MarshalAs(UnmanagedType.IUnknown)] object pBrowser);
    }

    /// <summary>
    /// The radio server's own control interface, through vtable slots only (no DispIds).
    /// </summary>
    public interface IRadioServerControl
    {
        [return: MarshalAs(UnmanagedType.Interface)]
        IRadioPlayer BindToRadio([In, MarshalAs(UnmanagedType.BStr)] string wszRadio);
    }

    /// <summary>
    /// The callbacks through which the player reports to a listener such as __RadioServer, in the
    /// order of its vtable.
    /// </summary>
    public interface IMediaPlayerListener
    {
        void PlayStateChanged([In] int lNewState);
        void Buffering([In] bool fStart);
        void BufferPercent([In] int lBufferPercent);
        void OpenStateChanged([In] int lOpenState);
        void MediaInfoChanged([In, MarshalAs(UnmanagedType.BStr)] string bstrShowTitle, [In, MarshalAs(UnmanagedType.BStr)] string bstrClipTitle, [In, MarshalAs(UnmanagedType.BStr)] string bstrClipAuthor, [In, MarshalAs(UnmanagedType.BStr)] string bstrClipCopyright, [In, MarshalAs(UnmanagedType.BStr)] string bstrStationURL);
        void QualityChanged([In] int lQuality);
        void Error([In, MarshalAs(UnmanagedType.BStr)] string bstrError);
    }
}
