/*
 * Declares managed wrappers for four creatable COM classes: DATuple, DAString, DATransform2 and
 * DATransform3. Each class carries ComImport and its own class GUID, so `new` activates the
 * registered COM class and returns a runtime callable wrapper. Every method is an extern
 * declaration with no body, which the runtime routes to the matching slot of the interface the
 * class implements. All four declare the same fourteen shared members with DispIds 0x60020000
 * through 0x6002000D, then add a few members of their own in the 0x6003xxxx range. No state is
 * kept on the managed side: each call marshals its arguments, invokes the COM object and turns a
 * failing HRESULT into an exception.
 */
namespace DirectAnimation {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// DATuple wraps a COM coclass. The GUID is the class ID that "new DATuple()" passes to COM
    /// activation, so construction throws COMException unless that class is registered on the
    /// machine. Members have no managed bodies; each call is forwarded to the COM object.
    /// TypeLibTypeFlags.FCanCreate marks the class as creatable.
    /// ClassInterfaceType.None generates no class interface, so reach members through IDATuple.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute]
    [System.Runtime.InteropServices.GuidAttribute("5DFB2651-9668-11D0-B17B-00C04FC2A0CA")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class DATuple : object, IDATuple {    
        /// <summary>
        /// GetClassName receives a COM BSTR, which the interop layer copies into a managed string
        /// and then frees, so the caller owns only the managed copy. DispId 0x60020000 opens the
        /// shared block. Counting from it, 0x6002000D is 0x60020000 + 13, the fourteenth and last
        /// shared member, IsReady.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020000)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern string GetClassName() ;

        /// <summary>
        /// Init returns nothing and sends toBvr as an interface pointer, because of
        /// UnmanagedType.Interface. A null reference crosses as a null pointer. No PreserveSig is
        /// set, so a failing HRESULT from the COM object surfaces as an exception instead of a
        /// return code.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020001)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Init([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABehavior toBvr) ;

        /// <summary>
        /// Importance sends relativeImportance as a plain 64-bit double and wraps the returned
        /// interface pointer in a runtime callable wrapper. The result is typed only as
        /// IDABehavior, so reaching IDATuple members on it needs a cast. That cast issues a
        /// QueryInterface and throws InvalidCastException if the object lacks the interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020002)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Importance([System.Runtime.InteropServices.InAttribute()] double relativeImportance) ;

        /// <summary>
        /// RunOnce takes no arguments. As with every IDABehavior-returning member here, a null
        /// pointer coming back from COM becomes a null reference, so chained calls can fail with
        /// NullReferenceException on the next step.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020003)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior RunOnce() ;

        /// <summary>
        /// SubstituteTime takes its argument, named xform, as an IDANumber interface pointer rather
        /// than a double, so the caller hands over a COM number object instead of a fixed value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020004)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior SubstituteTime([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDANumber xform) ;

        /// <summary>
        /// SwitchTo, SwitchToNumber and SwitchToString carry three distinct names for an
        /// IDABehavior, a double and a BStr argument because type-library members cannot be
        /// overloaded. The parameter here has the same name as the method, which C# permits.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020005)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchTo([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABehavior SwitchTo) ;

        /// <summary>
        /// SwitchToNumber passes numToSwitchTo by value and returns nothing, so the only managed
        /// sign of failure is the exception raised from a failing HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020006)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchToNumber([System.Runtime.InteropServices.InAttribute()] double numToSwitchTo) ;

        /// <summary>
        /// SwitchToString allocates a BSTR from strToSwitchTo for the length of the call and frees
        /// it afterwards. A null string is sent as a null BSTR, and how that is handled is up to
        /// the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020007)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchToString([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string strToSwitchTo) ;

        /// <summary>
        /// Hook takes an IDABvrHook. If the caller passes a managed object implementing that
        /// interface, the runtime exposes it to COM through a COM callable wrapper, which keeps the
        /// managed object alive while the COM side holds a reference and lets COM call back into
        /// managed code.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020008)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Hook([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABvrHook notifier) ;

        /// <summary>
        /// Duration and DurationAnim form another value-versus-object pair. Duration(2.5) sends the
        /// literal 2.5 as a double, while DurationAnim sends an IDANumber interface pointer. The
        /// parameter here is named Duration, like the method.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020009)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Duration([System.Runtime.InteropServices.InAttribute()] double Duration) ;

        /// <summary>
        /// DurationAnim's parameter is also named Duration. It is marshaled as an interface pointer
        /// in the same way as SubstituteTime's xform.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000A)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior DurationAnim([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDANumber Duration) ;

        /// <summary>
        /// Repeat passes count as a 32-bit signed int. No managed check limits it, so zero or
        /// negative values reach the COM object unchanged, and any rule on them lives there.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000B)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Repeat([System.Runtime.InteropServices.InAttribute()] int count) ;

        /// <summary>
        /// RepeatForever is a separate member with DispId 0x6002000C, not a special value of
        /// Repeat's count argument, and it takes no parameters.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000C)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior RepeatForever() ;

        /// <summary>
        /// IsReady is the only shared member returning bool. bBlock is forwarded as given, and
        /// nothing is cached on the managed side, so each call queries the COM object again.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000D)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsReady([System.Runtime.InteropServices.InAttribute()] bool bBlock) ;

        /// <summary>
        /// Nth is the only member DATuple adds beyond the shared fourteen, which is why its DispId
        /// starts the 0x6003xxxx range at 0x60030000. It sends index_0 as a 32-bit int with no
        /// managed bounds check. It returns a plain IDABehavior, so callers cast the result to the
        /// interface they expect.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030000)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Nth([System.Runtime.InteropServices.InAttribute()] int index_0) ;
    }
    
    /// <summary>
    /// DAString is built like DATuple but is activated by its own class GUID and dispatched through
    /// IDAString. Its fourteen shared members match DATuple's in name, signature and DispId one for
    /// one; Extract and AnimateProperty are the only members specific to it.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute]
    [System.Runtime.InteropServices.GuidAttribute("C46C1BC4-3C52-11D0-9200-848C1D000000")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class DAString : object, IDAString {    
        /// <summary>
        /// GetClassName again returns a managed copy of the COM BSTR; the unmanaged string is freed
        /// once it has been copied.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020000)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern string GetClassName() ;

        /// <summary>
        /// Init's argument is declared as IDABehavior rather than IDAString, so the declared type
        /// accepts any object exposing IDABehavior.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020001)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Init([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABehavior toBvr) ;
        
        /// <summary>
        /// Importance returns IDABehavior, not IDAString, so using string-specific members on the
        /// result requires a cast, and therefore a QueryInterface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020002)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Importance([System.Runtime.InteropServices.InAttribute()] double relativeImportance) ;
        
        /// <summary>
        /// RunOnce keeps the shared DispId 0x60020003; the shared members use the same IDs in every
        /// class here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020003)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior RunOnce() ;
        
        /// <summary>
        /// SubstituteTime passes xform as an IDANumber interface pointer, as in DATuple.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020004)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior SubstituteTime([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDANumber xform) ;

        /// <summary>
        /// SwitchTo takes any IDABehavior reference; the runtime passes the interface pointer
        /// behind it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020005)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchTo([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABehavior SwitchTo) ;

        /// <summary>
        /// SwitchToNumber sends a double by value, with no managed validation.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020006)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchToNumber([System.Runtime.InteropServices.InAttribute()] double numToSwitchTo) ;

        /// <summary>
        /// SwitchToString makes a temporary BSTR from strToSwitchTo and frees it after the call
        /// returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020007)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchToString([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string strToSwitchTo) ;

        /// <summary>
        /// Hook wraps a managed notifier in a COM callable wrapper when one is passed, so callbacks
        /// from the COM object can reach managed code.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020008)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Hook([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABvrHook notifier) ;

        /// <summary>
        /// Duration sends its double argument unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020009)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Duration([System.Runtime.InteropServices.InAttribute()] double Duration) ;

        /// <summary>
        /// DurationAnim is the interface-typed counterpart of Duration.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000A)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior DurationAnim([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDANumber Duration) ;

        /// <summary>
        /// Repeat passes count as a 32-bit int; no managed bounds check is applied.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000B)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Repeat([System.Runtime.InteropServices.InAttribute()] int count) ;

        /// <summary>
        /// RepeatForever takes no arguments and returns a wrapped IDABehavior.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000C)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior RepeatForever() ;

        /// <summary>
        /// IsReady forwards bBlock and returns the COM object's answer directly on every call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000D)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsReady([System.Runtime.InteropServices.InAttribute()] bool bBlock) ;

        /// <summary>
        /// Extract, at 0x60030000, copies the returned BSTR into a managed string. Each call
        /// crosses into COM again, while the returned string itself never changes because managed
        /// strings are immutable, so a caller needing the value several times can keep it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030000)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern string Extract() ;

        /// <summary>
        /// AnimateProperty takes two BStr strings, a bool and a double, and returns IDAString, so
        /// its result stays typed as a string interface without a cast. propertyPath_0 and
        /// scriptingLanguage_1 each get a temporary BSTR for the call; invokeAsMethod_2 and
        /// minUpdateInterval_3 go by value. Its DispId 0x60030001 follows Extract's.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030001)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDAString AnimateProperty([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string propertyPath_0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string scriptingLanguage_1, [System.Runtime.InteropServices.InAttribute()] bool invokeAsMethod_2, [System.Runtime.InteropServices.InAttribute()] double minUpdateInterval_3) ;
    }

    /// <summary>
    /// DATransform2 repeats the same wrapper pattern for IDATransform2, with its own class GUID,
    /// creatable through FCanCreate and without a class interface. Apart from the fourteen shared
    /// members it adds only Inverse.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute]
    [System.Runtime.InteropServices.GuidAttribute("C46C1BCC-3C52-11D0-9200-848C1D000000")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class DATransform2 : object, IDATransform2 {    
        /// <summary>
        /// GetClassName returns a managed copy of the BSTR, identical in form to the other classes.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020000)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern string GetClassName();

        /// <summary>
        /// Init passes toBvr as an IDABehavior interface pointer; a null reference becomes a null
        /// pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020001)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Init([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABehavior toBvr);

        /// <summary>
        /// Importance returns IDABehavior, so transform members on the result need a cast to
        /// IDATransform2.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020002)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Importance([System.Runtime.InteropServices.InAttribute()] double relativeImportance);

        /// <summary>
        /// RunOnce has no parameters; a null result pointer becomes a null reference.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020003)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior RunOnce();

        /// <summary>
        /// SubstituteTime takes an IDANumber interface pointer, not a double.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020004)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior SubstituteTime([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDANumber xform);

        /// <summary>
        /// SwitchTo takes an IDABehavior; the parameter shares the method's name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020005)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchTo([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABehavior SwitchTo);

        /// <summary>
        /// SwitchToNumber forwards its double unchanged and reports failure only by exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020006)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchToNumber([System.Runtime.InteropServices.InAttribute()] double numToSwitchTo);

        /// <summary>
        /// SwitchToString marshals strToSwitchTo as a temporary BSTR that is freed after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020007)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchToString([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string strToSwitchTo);

        /// <summary>
        /// Hook exposes a managed notifier to COM through a callable wrapper when one is passed.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020008)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Hook([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABvrHook notifier);

        /// <summary>
        /// Duration passes its double by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020009)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Duration([System.Runtime.InteropServices.InAttribute()] double Duration);

        /// <summary>
        /// DurationAnim passes an IDANumber instead of a fixed double.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000A)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior DurationAnim([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDANumber Duration);

        /// <summary>
        /// Repeat forwards count as a 32-bit int with no managed range check.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000B)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Repeat([System.Runtime.InteropServices.InAttribute()] int count);

        /// <summary>
        /// RepeatForever has no count and is reached through its own DispId.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000C)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior RepeatForever();

        /// <summary>
        /// IsReady forwards bBlock and returns the COM answer without caching.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000D)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsReady([System.Runtime.InteropServices.InAttribute()] bool bBlock);

        /// <summary>
        /// Inverse returns IDATransform2, the same interface this class implements, so its result
        /// can be used like the original without a cast. A null pointer from COM yields a null
        /// reference.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030000)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDATransform2 Inverse();
    }
    
    /// <summary>
    /// DATransform3 is the IDATransform3 counterpart, with its own class GUID. After the fourteen
    /// shared members it adds Inverse and ParallelTransform2, which sit at DispIds 0x60030000 and
    /// 0x60030002.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute]
    [System.Runtime.InteropServices.GuidAttribute("C46C1BDC-3C52-11D0-9200-848C1D000000")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class DATransform3 : object, IDATransform3 {    
        /// <summary>
        /// GetClassName returns a managed copy of the COM BSTR, which is freed after copying.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020000)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern string GetClassName();

        /// <summary>
        /// Init passes toBvr as an interface pointer typed IDABehavior.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020001)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Init([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABehavior toBvr);

        /// <summary>
        /// Importance returns IDABehavior; reaching IDATransform3 members on it needs a cast.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020002)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Importance([System.Runtime.InteropServices.InAttribute()] double relativeImportance);

        /// <summary>
        /// RunOnce takes no arguments and returns a wrapped interface or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020003)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior RunOnce();

        /// <summary>
        /// SubstituteTime passes xform as an IDANumber interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020004)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior SubstituteTime([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDANumber xform);

        /// <summary>
        /// SwitchTo hands the COM object the interface pointer behind its argument.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020005)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchTo([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABehavior SwitchTo);

        /// <summary>
        /// SwitchToNumber sends its double by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020006)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchToNumber([System.Runtime.InteropServices.InAttribute()] double numToSwitchTo);

        /// <summary>
        /// SwitchToString allocates and then frees a BSTR for its argument around the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020007)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SwitchToString([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string strToSwitchTo);

        /// <summary>
        /// Hook wraps a managed notifier for COM callbacks when one is supplied.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020008)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Hook([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDABvrHook notifier);

        /// <summary>
        /// Duration forwards its double unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60020009)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Duration([System.Runtime.InteropServices.InAttribute()] double Duration);

        /// <summary>
        /// DurationAnim takes the duration as an IDANumber object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000A)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior DurationAnim([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IDANumber Duration);

        /// <summary>
        /// Repeat forwards count as a 32-bit int, whether zero or negative.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000B)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior Repeat([System.Runtime.InteropServices.InAttribute()] int count);

        /// <summary>
        /// RepeatForever takes no count and returns a wrapped IDABehavior.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000C)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDABehavior RepeatForever();

        /// <summary>
        /// IsReady forwards bBlock and queries the object afresh on each call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000D)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsReady([System.Runtime.InteropServices.InAttribute()] bool bBlock);

        /// <summary>
        /// Inverse here returns IDATransform3, matching this class's own interface, so no cast is
        /// needed to keep using transform members.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030000)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDATransform3 Inverse();

        /// <summary>
        /// ParallelTransform2 is the one member in this group that crosses interface families.
        /// Called on an IDATransform3, it returns an IDATransform2, the interface implemented by
        /// DATransform2, so its result supports Inverse as declared there rather than the members
        /// of IDATransform3.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x60030002)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern IDATransform2 ParallelTransform2();
    }
}
