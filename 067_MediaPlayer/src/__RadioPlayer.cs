/*
 * Declares a managed wrapper for a COM radio player class, so managed code can create the COM
 * object and call it through IRadioPlayer and IRadioServer. Constructing __RadioPlayer makes the
 * runtime create the COM object identified by the Guid attribute. Every method is extern, so the
 * runtime forwards each call to the matching member of that object and marshals the arguments on
 * the way. The class keeps no managed state of its own.
 */
namespace MediaPlayer
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None means no class interface is generated, so the object is reached only
    /// through the listed interfaces. ComSourceInterfaces names the event interface the object
    /// raises, written as a list that ends in two null characters.
    /// </summary>
    [ComImport, Guid("9C2263B0-3E3C-11D2-9BD3-204C4F4F5020"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("MediaPlayer._IRadioPlayerEvents\0\0"), ComVisible(false)]
    public class __RadioPlayer : IRadioPlayer, IRadioServer
    {
        /// <summary>
        /// No PreserveSig is set on these methods, so a failing HRESULT from the COM object comes
        /// back as a thrown exception rather than a return value.
        /// </summary>
        [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void BindRadioMemory();
        /// <summary>
        /// BindToRadio, IsRadioExists and LaunchStandardUrl carry no DispId, unlike every other
        /// member here. Each string argument is passed as a BSTR, and the returned interface
        /// pointer is wrapped as an IRadioPlayer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IRadioPlayer BindToRadio([In, MarshalAs(UnmanagedType.BStr)] string wszRadio);
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Unregister([In] int lRegister);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int RegisterWindow([In] int __MIDL_0012, [In] uint dwMessage, [In] uint dwCodeSet);
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int RegisterEvent([MarshalAs(UnmanagedType.BStr), In] string bszEvent);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void IsRadioExists([MarshalAs(UnmanagedType.BStr), In] string wszRadio);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void LaunchStandardUrl([MarshalAs(UnmanagedType.BStr), In] string bszUrl, [In, MarshalAs(UnmanagedType.IUnknown)] object pBrowser);
        [DispId(0x14), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int GetInstanceCount();
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Play();
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Stop();
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetSection();
        [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ReleaseRadio();
        /// <summary>
        /// Returns three integers and seven strings through out parameters in one call, with each
        /// BSTR converted to a managed string. DispId 11 matches the same member in __RadioServer.
        /// </summary>
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetStatus(out int plVolume, out int pfMute, out int pfPlay, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0013, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0014, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0015, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0016, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0017, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0018, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0019);
        [DispId(0x13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetState(out int plOpenState, out int pfBuffering, out int plBufferingPercent, out int plQuality);
    }
}
