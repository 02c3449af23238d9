/*
 * Declares managed views of the WebClass COM interfaces and the plumbing that turns their event
 * interfaces into .NET events. A subscriber holds DWebClassEvents_Event or DWebItemEvents_Event,
 * and the provider halves here forward each += and -= to the matching add_ or remove_ method,
 * which advises one new sink helper per handler. When the source calls an event method on a sink,
 * the sink invokes only the delegate it was given, and ref and out values travel back through that
 * delegate. Finalize, which Dispose calls, unadvises every sink still held and releases the
 * connection point.
 */
namespace WebClassLibrary {
    using System;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// This Guid must equal the interface IID the runtime registers, or the cast to this interface
    /// fails.
    /// </summary>
    [ComImport()]
    [Guid("198887E4-AC76-11D0-A77C-00A024A55AB0")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
    public interface IWebClassManager {
        /// <summary>
        /// InternalCall with MethodCodeType.Runtime gives the method no managed body, so a call
        /// goes to the COM object behind the interface. On this dual interface, early-bound calls
        /// use the vtable, so the method order must match the COM interface's, while DispId 1
        /// serves late-bound callers. The string is marshaled as a BSTR and the five objects as
        /// IDispatch pointers. PreserveSig is absent, so a failing HRESULT comes back as an
        /// exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(1)]
        void ProcessNoStateWebClass([In, MarshalAs(UnmanagedType.BStr)] string bstrWebClassClass, [In, MarshalAs(UnmanagedType.IDispatch)] object pdispServer, [In, MarshalAs(UnmanagedType.IDispatch)] object pdispApplication, [In, MarshalAs(UnmanagedType.IDispatch)] object pdispSession, [In, MarshalAs(UnmanagedType.IDispatch)] object pdispRequest, [In, MarshalAs(UnmanagedType.IDispatch)] object pdispResponse);
        /// <summary>
        /// Takes the same arguments as ProcessNoStateWebClass plus a second BSTR,
        /// bstrWebClassSessionName, after the class name. It is DispId 2 and the next vtable slot.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2)]
        void ProcessRetainInstanceWebClass([In, MarshalAs(UnmanagedType.BStr)] string bstrWebClassClass, [In, MarshalAs(UnmanagedType.BStr)] string bstrWebClassSessionName, [In, MarshalAs(UnmanagedType.IDispatch)] object pdispServer, [In, MarshalAs(UnmanagedType.IDispatch)] object pdispApplication, [In, MarshalAs(UnmanagedType.IDispatch)] object pdispSession, [In, MarshalAs(UnmanagedType.IDispatch)] object pdispRequest, [In, MarshalAs(UnmanagedType.IDispatch)] object pdispResponse);
    }

    /// <summary>
    /// An IUnknown-based interface, so callers reach Process only through its vtable slot and it
    /// carries no DispId.
    /// </summary>
    [ComImport()]
    [Guid("B0CC5081-BE92-11D1-8D11-0000F8756A3E")]
    [TypeLibType(TypeLibTypeFlags.FOleAutomation | TypeLibTypeFlags.FHidden)]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IProcessWebClass {
        /// <summary>
        /// All five arguments are marshaled as IDispatch pointers. With no PreserveSig, a failing
        /// HRESULT is raised as an exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Process([MarshalAs(UnmanagedType.IDispatch)] object pdispServer, [MarshalAs(UnmanagedType.IDispatch)] object pdispApplication, [MarshalAs(UnmanagedType.IDispatch)] object pdispSession, [MarshalAs(UnmanagedType.IDispatch)] object pdispRequest, [MarshalAs(UnmanagedType.IDispatch)] object pdispResponse);
    }

    /// <summary>
    /// A dispatch-only source interface: a sink receives each event through IDispatch.Invoke with
    /// the DispId given below, so those DispIds must match the source's. Its Guid is the IID that
    /// DWebClassEvents_EventProvider.Init passes to FindConnectionPoint.
    /// </summary>
    [ComImport()]
    [Guid("9738BA2E-FD26-11D0-9C55-00C04FB987DF")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FHidden)]
    [DefaultMember("Start")]
    public interface DWebClassEvents {
        /// <summary>
        /// DispId 0 makes Start the default member. FUiDefault marks it as the user-interface
        /// default.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FUiDefault)]
        void Start();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2)]
        void BeginRequest();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3)]
        void EndRequest();
        /// <summary>
        /// [In, Out] ref lets the flag travel both ways. The sink passes it by ref to the handler,
        /// so the value the handler leaves is what the source reads back: raised with true, a
        /// handler that sets false returns false.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(4)]
        void FatalErrorResponse([In, Out] ref bool SendDefault);
    }

    /// <summary>
    /// Arranged like DWebClassEvents, for the item events. Its Guid is the IID that
    /// DWebItemEvents_EventProvider.Init looks up.
    /// </summary>
    [Guid("6CF881A5-FC5F-11D0-9C54-00C04FB987DF")]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FHidden)]
    [DefaultMember("Respond")]
    public interface DWebItemEvents {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FUiDefault)]
        void Respond();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3)]
        void UserEvent([In, MarshalAs(UnmanagedType.BStr)] string EventName);
        /// <summary>
        /// TagName arrives as a BSTR. TagContents and SendTags are written by the sink and read
        /// back by the source after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(5)]
        void ProcessTag([In, MarshalAs(UnmanagedType.BStr)] string TagName, [Out, MarshalAs(UnmanagedType.BStr)] out string TagContents, out bool SendTags);
    }

    /// <summary>
    /// Copies each delegate to a local before the null check so a handler removed between the check
    /// and the call cannot cause a null dereference.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class DWebClassEvents_SinkHelper : DWebClassEvents {
        /// <summary>
        /// The provider's add_ method fills exactly one of these four fields, the one for the event
        /// being subscribed, and leaves the rest null. A sink reached for any other event therefore
        /// finds its field null and does nothing there.
        /// </summary>
        public DWebClassEvents_StartEventHandler m_StartDelegate;
        public DWebClassEvents_BeginRequestEventHandler m_BeginRequestDelegate;
        public DWebClassEvents_EndRequestEventHandler m_EndRequestDelegate;
        public DWebClassEvents_FatalErrorResponseEventHandler m_FatalErrorResponseDelegate;
        /// <summary>
        /// Starts at 0 and is public so advise and unadvise code can store the connection cookie
        /// here.
        /// </summary>
        public int m_dwCookie;

        public void Start() {
            DWebClassEvents_StartEventHandler eventDelegate = m_StartDelegate;
            if (eventDelegate != null)
                eventDelegate();
        }

        public void BeginRequest() {
            DWebClassEvents_BeginRequestEventHandler eventDelegate = m_BeginRequestDelegate;
            if (eventDelegate != null)
                eventDelegate();
        }

        public void EndRequest() {
            DWebClassEvents_EndRequestEventHandler eventDelegate = m_EndRequestDelegate;
            if (eventDelegate != null)
                eventDelegate();
        }

        /// <summary>
        /// With no handler, the SendDefault value passed in is returned unchanged.
        /// </summary>
        public void FatalErrorResponse(ref bool SendDefault) {
            DWebClassEvents_FatalErrorResponseEventHandler eventDelegate = m_FatalErrorResponseDelegate;
            if (eventDelegate != null)
                eventDelegate(ref SendDefault);
        }

        /// <summary>
        /// Internal, so only library code creates sinks. These assignments repeat the default field
        /// values; the provider sets the cookie and one delegate right after Advise.
        /// </summary>
        internal DWebClassEvents_SinkHelper() {
            m_dwCookie = 0;
            m_StartDelegate = null;
            m_BeginRequestDelegate = null;
            m_EndRequestDelegate = null;
            m_FatalErrorResponseDelegate = null;
        }
    }

    /// <summary>
    /// Mirrors DWebClassEvents_SinkHelper for the three item events: one delegate set per helper,
    /// plus the cookie the provider stores for Unadvise.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class DWebItemEvents_SinkHelper : DWebItemEvents {
        public DWebItemEvents_RespondEventHandler m_RespondDelegate;
        public DWebItemEvents_UserEventEventHandler m_UserEventDelegate;
        public DWebItemEvents_ProcessTagEventHandler m_ProcessTagDelegate;
        public int m_dwCookie;

        public void Respond() {
            DWebItemEvents_RespondEventHandler eventDelegate = m_RespondDelegate;
            if (eventDelegate != null)
                eventDelegate();
        }

        public void UserEvent(string EventName) {
            DWebItemEvents_UserEventEventHandler eventDelegate = m_UserEventDelegate;
            if (eventDelegate != null)
                eventDelegate(EventName);
        }

        /// <summary>
        /// Both out values are set before the handler check. With no handler the caller gets null
        /// contents and SendTags false.
        /// </summary>
        public void ProcessTag(string TagName, out string TagContents, out bool SendTags) {
            TagContents = null;
            SendTags = false;
            DWebItemEvents_ProcessTagEventHandler eventDelegate = m_ProcessTagDelegate;
            // A handler overwrites both defaults, because a delegate with out parameters must
            // assign them. For example, a handler that sets "<b>" + tagName + "</b>" and true,
            // raised with "WC@Price", gives the source "<b>WC@Price</b>" and true.
            if (eventDelegate != null)
                eventDelegate(TagName, out TagContents, out SendTags);
        }

        internal DWebItemEvents_SinkHelper() {
            m_dwCookie = 0;
            m_RespondDelegate = null;
            m_UserEventDelegate = null;
            m_ProcessTagDelegate = null;
        }
    }

    /// <summary>
    /// ComVisible(false) keeps these delegates out of COM. Their parameter lists must mirror the
    /// matching sink methods.
    /// </summary>
    [ComVisible(false)]
    public delegate void DWebClassEvents_StartEventHandler();

    [ComVisible(false)]
    public delegate void DWebClassEvents_BeginRequestEventHandler();

    [ComVisible(false)]
    public delegate void DWebClassEvents_EndRequestEventHandler();

    /// <summary>
    /// ref is what lets a FatalErrorResponse handler change SendDefault. With a by-value parameter
    /// the handler's assignment would stay inside the handler.
    /// </summary>
    [ComVisible(false)]
    public delegate void DWebClassEvents_FatalErrorResponseEventHandler([In, Out] ref bool SendDefault);

    [ComVisible(false)]
    public delegate void DWebItemEvents_RespondEventHandler();

    [ComVisible(false)]
    public delegate void DWebItemEvents_UserEventEventHandler([In, MarshalAs(UnmanagedType.BStr)] string EventName);

    /// <summary>
    /// Every handler must assign TagContents and SendTags before it returns. The sink passes its
    /// own out parameters straight through to it.
    /// </summary>
    [ComVisible(false)]
    public delegate void DWebItemEvents_ProcessTagEventHandler([In, MarshalAs(UnmanagedType.BStr)] string TagName, [Out, MarshalAs(UnmanagedType.BStr)] out string TagContents, out bool SendTags);

    /// <summary>
    /// The events of DWebClassEvents as a .NET caller subscribes them. The runtime creates the
    /// provider named here on the COM object when the object is cast to this interface.
    /// </summary>
    [ComEventInterface(typeof(DWebClassEvents), typeof(DWebClassEvents_EventProvider))]
    [ComVisible(false)]
    public interface DWebClassEvents_Event {
        /// <summary>
        /// Adding or removing one of these events on a provider goes through the provider's
        /// explicit implementation below, and each += advises one more sink.
        /// </summary>
        event DWebClassEvents_StartEventHandler Start;
        event DWebClassEvents_BeginRequestEventHandler BeginRequest;
        event DWebClassEvents_EndRequestEventHandler EndRequest;
        event DWebClassEvents_FatalErrorResponseEventHandler FatalErrorResponse;
    }

    /// <summary>
    /// Events&lt;T&gt; in the example and the tests reads the provider type from this attribute and
    /// constructs it with the COM object as its only argument.
    /// </summary>
    [ComEventInterface(typeof(DWebItemEvents), typeof(DWebItemEvents_EventProvider))]
    [ComVisible(false)]
    public interface DWebItemEvents_Event {
        event DWebItemEvents_RespondEventHandler Respond;
        event DWebItemEvents_UserEventEventHandler UserEvent;
        event DWebItemEvents_ProcessTagEventHandler ProcessTag;
    }

    /// <summary>
    /// Joins each event to the add_ and remove_ methods in the other half of this class.
    /// </summary>
    internal sealed partial class DWebClassEvents_EventProvider {
        /// <summary>
        /// Implemented explicitly, so these events can be reached only through a
        /// DWebClassEvents_Event reference, which is the type Events&lt;T&gt; returns.
        /// </summary>
        event DWebClassEvents_StartEventHandler DWebClassEvents_Event.Start {
            add { add_Start(value); }
            remove { remove_Start(value); }
        }

        event DWebClassEvents_BeginRequestEventHandler DWebClassEvents_Event.BeginRequest {
            add { add_BeginRequest(value); }
            remove { remove_BeginRequest(value); }
        }

        event DWebClassEvents_EndRequestEventHandler DWebClassEvents_Event.EndRequest {
            add { add_EndRequest(value); }
            remove { remove_EndRequest(value); }
        }

        event DWebClassEvents_FatalErrorResponseEventHandler DWebClassEvents_Event.FatalErrorResponse {
            add { add_FatalErrorResponse(value); }
            remove { remove_FatalErrorResponse(value); }
        }

        /// <summary>
        /// Unadvises every sink still advised and releases the connection point. It is cleanup,
        /// so nothing it meets is thrown on.
        /// </summary>
        public void Finalize() {
            // Takes the same monitor as add_ and remove_, so cleanup cannot interleave with a
            // subscription change on another thread.
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint != null) {
                    // Init sets the connection point and the list together, and remove_ clears
                    // them together, so a non-null connection point means the list exists. Each
                    // stored cookie identifies one advised sink.
                    foreach (DWebClassEvents_SinkHelper h in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(h.m_dwCookie);
                    // The list is dropped before the release, so even if ReleaseComObject throws,
                    // a later remove_ finds no list and does nothing.
                    m_aEventSinkHelpers = null;
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception) {
            }
            finally {
                // Cleared in finally, whether the release succeeded or threw. The next add_ then
                // finds it null and calls Init, which looks the connection point up again and
                // creates a fresh list.
                m_ConnectionPoint = null;
                System.Threading.Monitor.Exit(this);
            }
        }
    }

    internal sealed partial class DWebItemEvents_EventProvider {
        event DWebItemEvents_RespondEventHandler DWebItemEvents_Event.Respond {
            add { add_Respond(value); }
            remove { remove_Respond(value); }
        }

        event DWebItemEvents_UserEventEventHandler DWebItemEvents_Event.UserEvent {
            add { add_UserEvent(value); }
            remove { remove_UserEvent(value); }
        }

        event DWebItemEvents_ProcessTagEventHandler DWebItemEvents_Event.ProcessTag {
            add { add_ProcessTag(value); }
            remove { remove_ProcessTag(value); }
        }

        /// <summary>
        /// Does the same cleanup as the class-events provider's Finalize, here over
        /// DWebItemEvents_SinkHelper cookies. Dispose calls it.
        /// </summary>
        public void Finalize() {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint != null) {
                    foreach (DWebItemEvents_SinkHelper h in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(h.m_dwCookie);
                    m_aEventSinkHelpers = null;
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception) {
            }
            finally {
                m_ConnectionPoint = null;
                System.Threading.Monitor.Exit(this);
            }
        }
    }

    /// <summary>
    /// Each member has an explicit value, so reordering or inserting members leaves the existing
    /// values unchanged. No member has the value 9009 or 9011.
    /// </summary>
    [Guid("95DCB300-A22D-11D1-B418-9AC9D9000000")]
    public enum ErrorConstants {
        wcrErrException = 9000,
        wcrErrInvalidTokenStartChar = 9001,
        wcrErrPrefixStringTooLarge = 9002,
        wcrErrAccessDeniedHtmlTemplate = 9003,
        wcrErrWebClassRuntimeNotInstalledCorrectly = 9004,
        wcrErrASPBrowserTypeNotInstalledCorrectly = 9005,
        wcrErrInvalidHtmlPath = 9006,
        wcrErrCannotReadHtml = 9007,
        wcrErrInvalidWebItemInUrl = 9008,
        wcrErrDanglingXmlTag = 9010,
        wcrErrNotInternalWebitem = 9012,
        wcrErrNextCannotEqualCurrent = 9013,
        wcrErrReadonlyAtRuntime = 9014,
        wcrErrCannotIndentifyIISVersion = 9015,
        wcrErrCannotSetNextItemNow = 9016,
        wcrErrSystemError = 9017
    }

    /// <summary>
    /// No member has an explicit value, so each takes its position counted from zero: tagA is 0,
    /// tagTD is 18 and tagINPUT is 20. Inserting or reordering members shifts every value after
    /// that point.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public enum HTMLTagType {
        tagA,
        tagFORM,
        tagIMG,
        tagAREA,
        tagBGSOUND,
        tagFRAME,
        tagIFRAME,
        tagSCRIPT,
        tagMETA,
        tagEMBED,
        tagLINK,
        tagOBJECT,
        tagAPPLET,
        tagSTYLE,
        tagBODY,
        tagLAYER,
        tagTABLE,
        tagTH,
        tagTD,
        tagISINDEX,
        tagINPUT
    }
}
