/*
 * Wraps an event-raising COM download component for .NET: its dispatch interface, its coclass, its
 * outgoing event interface, and the plumbing that turns managed event subscriptions into COM
 * connection-point advisories. Each handler added through the event provider gets its own sink
 * helper, which is advised on the component's connection point and forwards each downloadEvents
 * callback to that single handler. The provider finds the connection point lazily on the first
 * subscription and releases it when its last sink is removed. Subscription and removal lock on the
 * provider instance, so the sink list and connection point change under one lock.
 */
namespace MassDownloaderLib {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// With no class interface, COM sees only the event interface this sink implements; the hidden
    /// flag keeps the type out of type-library browsers.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class _DMassDownloaderEvents_SinkHelper : _DMassDownloaderEvents {
        /// <summary>
        /// The one managed handler this sink forwards to; it stays null from construction until the
        /// provider assigns it after Advise.
        /// </summary>
        public _DMassDownloaderEvents_downloadEventsEventHandler m_downloadEventsDelegate;
        
        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise, kept so the provider can pass it to Unadvise
        /// when this sink's handler is removed.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Called by the COM component for each download event. A callback that arrives between
        /// Advise and the delegate being assigned finds the delegate null and is dropped instead of
        /// throwing.
        /// </summary>
        public void downloadEvents(string uid, int status, int byteTotal, int byteWritten, float Bps) {
            if ((this.m_downloadEventsDelegate != null)) {
                this.m_downloadEventsDelegate(uid, status, byteTotal, byteWritten, Bps);
            }
        }

        /// <summary>
        /// Internal, so sinks are only created inside this assembly, in practice by the event
        /// provider's add method.
        /// </summary>
        internal _DMassDownloaderEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_downloadEventsDelegate = null;
        }
    }
    
    internal sealed partial class _DMassDownloaderEvents_EventProvider : _DMassDownloaderEvents_Event, System.IDisposable {
        
        /// <summary>
        /// Connection-point container taken from the COM object in the constructor; it is used only
        /// by Init to look up the event connection point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// One sink helper per subscription, in the order they were added; null until the first
        /// Init and set back to null when the last sink is removed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Connection point for the event interface; null means no live subscription, and
        /// add_downloadEvents uses that to decide whether Init must run.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the connection point and starts a fresh, empty sink list. It runs only while
        /// the caller holds the provider's lock.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pconnpt = null;
            System.Guid tmp_guid;
            // System.Guid's byte-array constructor requires exactly 16 bytes; the identifier built
            // here selects which connection point the container returns.
            byte[] tmp_guid_arr = new byte[16];
            tmp_guid_arr[0] = ((byte)(161));
            tmp_guid_arr[1] = ((byte)(215));
            tmp_guid_arr[2] = ((byte)(212));
            tmp_guid_arr[3] = ((byte)(194));
            tmp_guid_arr[4] = ((byte)(26));
            tmp_guid_arr[5] = ((byte)(101));
            tmp_guid_arr[6] = ((byte)(52));
            tmp_guid_arr[7] = ((byte)(77));
            tmp_guid_arr[8] = ((byte)(169));
            tmp_guid_arr[9] = ((byte)(79));
            tmp_guid_arr[10] = ((byte)(221));
            tmp_guid_arr[11] = ((byte)(18));
            tmp_guid_arr[12] = ((byte)(93));
            tmp_guid_arr[13] = ((byte)(46));
            tmp_guid_arr[14] = ((byte)(93));
            tmp_guid_arr[15] = ((byte)(187));
            tmp_guid = new System.Guid(tmp_guid_arr);
            // If the container has no connection point for this identifier, the COM call fails and
            // the exception leaves add_downloadEvents before any sink is advised.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmp_guid, out pconnpt);
            this.m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(pconnpt));
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Each call advises a new sink, even for a handler that is already subscribed, so adding
        /// the same handler twice yields two sinks and two callbacks per event.
        /// </summary>
        public void add_downloadEvents(_DMassDownloaderEvents_downloadEventsEventHandler handler) {
            // Locking on the provider instance serializes this method with remove_downloadEvents
            // so the list, the cookies and the connection point stay consistent.
            System.Threading.Monitor.Enter(this);
            try {
                // Lazy setup: the first subscription, or the first after the last removal released
                // everything, looks up the connection point again.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                MassDownloaderLib._DMassDownloaderEvents_SinkHelper tmp;
                tmp = new MassDownloaderLib._DMassDownloaderEvents_SinkHelper();
                int cookie = 0;
                // Advise hands the sink to the component and returns the cookie; the delegate is
                // attached only after this returns, which the sink's null check tolerates.
                this.m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_downloadEventsDelegate = handler;
                // The list keeps the sink reachable from managed code for as long as the
                // subscription lasts and lets remove find it by handler.
                this.m_aEventSinkHelpers.Add(tmp);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes at most one subscription: the first sink whose delegate equals the given
        /// handler. A null handler, an unknown handler or a provider that never subscribed changes
        /// nothing.
        /// </summary>
        public void remove_downloadEvents(_DMassDownloaderEvents_downloadEventsEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // The list is null before the first subscription and after the last removal, so
                // there is nothing to search then.
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do {
                            MassDownloaderLib._DMassDownloaderEvents_SinkHelper tmp;
                            tmp = ((MassDownloaderLib._DMassDownloaderEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            // Delegate.Equals compares target and method, so a separately created
                            // delegate for the same method on the same object still matches.
                            if (((tmp.m_downloadEventsDelegate != null) 
                                        && (((handler != null) 
                                        && tmp.m_downloadEventsDelegate.Equals(handler)) 
                                        == true))) {
                                // Example: sinks [A, B] and removing B gives cnt 2; index 0 does
                                // not match, index 1 does, so B is removed and unadvised while the
                                // connection point stays because cnt was not 1.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                                // cnt is the count taken before RemoveAt, so a value of 1 means
                                // the list just became empty; the connection point is then
                                // released and everything reset so the next add runs Init again.
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                // Stopping after the first match leaves any duplicate
                                // subscriptions of the same handler in place, and it also means
                                // the loop never indexes past the shortened list.
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The cast queries the COM object for IConnectionPointContainer and throws
        /// InvalidCastException if it is not supported; no connection point is looked up until the
        /// first subscription.
        /// </summary>
        public _DMassDownloaderEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }

        /// <summary>
        /// Invokes Finalize on this instance through reflection, since C# cannot call it directly,
        /// then tells the garbage collector not to finalize the object again.
        /// </summary>
        public void Dispose() {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// Creatable coclass whose members are implemented by the runtime and dispatched to the COM
    /// object; ComSourceInterfaces names the event interface that its downloadEvents event
    /// surfaces.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("MassDownloaderLib._DMassDownloaderEvents\0\0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.GuidAttribute("BD4957EC-09CD-4F91-A1FC-B4A0EFADD544")]
    public class MassDownloaderClass : _DMassDownloader, MassDownloader, _DMassDownloaderEvents_Event {
        
        /// <summary>
        /// DispId -552 is the standard OLE Automation dispatch ID for an About box.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void AboutBox();
        
        /// <summary>
        /// Each member maps to the component by its DispId rather than by name, so the IDs must
        /// match the component's type information; strings cross as BSTRs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern int getURLFileSize([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string inURL);
        
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern string downloadMyFile([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string URLToDownload, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string OuputFileName);
        
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void setProxy([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string proxyName);
        
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern int forceExit([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid);
        
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void restartDownload([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid);
        
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void pauseDownload([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid);
        
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void cancelDwnload([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid);
        
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void freeThread([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid);
        
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void toggleEvents();
        
        /// <summary>
        /// The four ref parameters are written back by the component, so the caller passes
        /// variables and reads the status and sizes after the call. Here the rate is an int, while
        /// the event delivers it as a float.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void currentStatus([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid, ref int status, ref int totalSize, ref int realizedSize, ref int Bps);
        
        /// <summary>
        /// Returned as a raw byte rather than bool, so callers test it numerically.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern byte isResumable([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid);
        
        /// <summary>
        /// Declared extern with no accessors in C#; the runtime supplies subscription for the COM
        /// source interface.
        /// </summary>
        public virtual extern event _DMassDownloaderEvents_downloadEventsEventHandler downloadEvents;
    }
    
    /// <summary>
    /// Dispatch-only interface: calls are late-bound through IDispatch by DispId, and the class
    /// above must keep the same IDs for each member.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("FF3E4D66-2739-4A26-9F21-57123F4B81B9")]
    public interface _DMassDownloader {
        
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void AboutBox();
        
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getURLFileSize([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string inURL);
        
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        string downloadMyFile([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string URLToDownload, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string OuputFileName);
        
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setProxy([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string proxyName);
        
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int forceExit([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid);
        
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void restartDownload([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid);
        
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void pauseDownload([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid);
        
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void cancelDwnload([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid);
        
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void freeThread([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid);
        
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void toggleEvents();
        
        /// <summary>
        /// Same contract as the class member: the component fills the four ref values for the
        /// download identified by uid.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void currentStatus([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid, ref int status, ref int totalSize, ref int realizedSize, ref int Bps);
        
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        byte isResumable([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid);
    }
    
    /// <summary>
    /// Outgoing event interface that the component calls on each advised sink; the sink helper
    /// implements it.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("C2D4D7A1-651A-4D34-A94F-DD125D2E5DBB")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _DMassDownloaderEvents {
        
        /// <summary>
        /// DispId 1 is what the component invokes, so the sink's method is matched by this ID, and
        /// uid arrives marshaled from a BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void downloadEvents([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid, int status, int byteTotal, int byteWritten, float Bps);
    }
    
    /// <summary>
    /// Hidden from COM; its parameter list matches downloadEvents so the sink helper can forward
    /// each callback's arguments unchanged.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DMassDownloaderEvents_downloadEventsEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string uid, int status, int byteTotal, int byteWritten, float Bps);
}
