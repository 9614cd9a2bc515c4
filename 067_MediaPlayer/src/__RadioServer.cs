/*
 * Declares a second managed wrapper for a COM radio class. It exposes the same IRadioPlayer
 * members as __RadioPlayer, with matching DispIds, and adds IRadioServerControl and
 * IMediaPlayerListener. Creating an instance makes the runtime create the COM object named by the
 * Guid attribute. Each extern method forwards its call to that object, marshaling the BSTR and
 * integer arguments. The listener members at the end take only input values and return nothing. No
 * managed state is kept.
 */
namespace MediaPlayer
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with FCanCreate lets managed code create the object with new. ComVisible(false)
    /// keeps this wrapper from being exposed back to COM from this assembly.
    /// </summary>
    [Guid("8E71888A-423F-11D2-876E-00A0C9082467"), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("MediaPlayer._IRadioPlayerEvents\0\0"), ComVisible(false), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport]
    public class __RadioServer : IRadioPlayer, IRadioServerControl, IMediaPlayerListener
    {
        /// <summary>
        /// DispId 17 is the decimal form of the 0x11 used for the same member in __RadioPlayer, so
        /// both wrappers use the same dispatch identifier.
        /// </summary>
        [DispId(17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void BindRadioMemory();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IRadioPlayer BindToRadio([MarshalAs(UnmanagedType.BStr), In] string wszRadio);
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Unregister([In] int lRegister);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int RegisterWindow([In] int __MIDL_0012, [In] uint dwMessage, [In] uint dwCodeSet);
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int RegisterEvent([In, MarshalAs(UnmanagedType.BStr)] string bszEvent);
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
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetStatus(out int plVolume, out int pfMute, out int pfPlay, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0013, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0014, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0015, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0016, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0017, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0018, [MarshalAs(UnmanagedType.BStr)] out string __MIDL_0019);
        [DispId(0x13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetState(out int plOpenState, out int pfBuffering, out int plBufferingPercent, out int plQuality);
        /// <summary>
        /// PlayStateChanged through Error have no DispId attribute. Their arguments are all marked
        /// In, so values flow only into the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void PlayStateChanged([In] int lNewState);
        /// <summary>
        /// With no MarshalAs, a bool in a COM call is passed as a VARIANT_BOOL, where true is -1
        /// and false is 0.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Buffering([In] bool fStart);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void BufferPercent([In] int lBufferPercent);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OpenStateChanged([In] int lOpenState);
        /// <summary>
        /// Each of the five strings is converted to a BSTR for the call, and a null string is
        /// passed as a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void MediaInfoChanged([MarshalAs(UnmanagedType.BStr), In] string bstrShowTitle, [MarshalAs(UnmanagedType.BStr), In] string bstrClipTitle, [MarshalAs(UnmanagedType.BStr), In] string bstrClipAuthor, [In, MarshalAs(UnmanagedType.BStr)] string bstrClipCopyright, [MarshalAs(UnmanagedType.BStr), In] string bstrStationURL);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void QualityChanged([In] int lQuality);
        /// <summary>
        /// Error receives its text as a single BSTR input and returns nothing to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Error([MarshalAs(UnmanagedType.BStr), In] string bstrError);
    }
}
