/*
 * Wraps a COM control that is reached only through IDispatch, and turns its connection-point
 * callbacks into .NET events. Calls go out through StreamLinkClass by the _DStreamLink dispatch
 * ids. askForLink is the only call that returns a value. Each handler a caller adds gets its own
 * sink helper, advised on the control's connection point for _DStreamLinkEvents. The event
 * provider keeps these sinks in one shared list, so a later removal can find the matching cookie
 * and unadvise it. The connection point is looked up when the first handler is added and released
 * when the last sink is removed.
 */
namespace StreamLinkLib {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// _DStreamLinkEvents_SinkHelper
    /// </summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public sealed class _DStreamLinkEvents_SinkHelper : _DStreamLinkEvents {
        /// <summary>
        /// Filled in by the provider for one subscription. A sink created by add_NewLink holds only
        /// this delegate and leaves the error delegate null, and the reverse for
        /// add_errorGetNewLink.
        /// </summary>
        public _DStreamLinkEvents_NewLinkEventHandler m_NewLinkDelegate;
        
        public _DStreamLinkEvents_errorGetNewLinkEventHandler m_errorGetNewLinkDelegate;
        
        /// <summary>
        /// Cookie returned by Advise. The remove methods pass it back to Unadvise so that only this
        /// sink is disconnected.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// The control calls this on every advised sink, including sinks added for the other event.
        /// The null check makes those sinks ignore the callback.
        /// </summary>
        public void NewLink(string resultLink, string resultTitle, string uid, string originalWebPage) {
            if ((this.m_NewLinkDelegate != null)) {
                this.m_NewLinkDelegate(resultLink, resultTitle, uid, originalWebPage);
            }
        }
        
        /// <summary>
        /// Forwards the uid and page only when this sink was created by add_errorGetNewLink. Any
        /// other sink has a null delegate here and drops the call.
        /// </summary>
        public void errorGetNewLink(string uid, string originalWebPage) {
            if ((this.m_errorGetNewLinkDelegate != null)) {
                this.m_errorGetNewLinkDelegate(uid, originalWebPage);
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly creates sinks. The fields start empty, and the
        /// cookie and delegate are set after Advise succeeds.
        /// </summary>
        internal _DStreamLinkEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_NewLinkDelegate = null;
            this.m_errorGetNewLinkDelegate = null;
        }
    }
    
    internal sealed partial class _DStreamLinkEvents_EventProvider : object, _DStreamLinkEvents_Event, IDisposable {
        
        /// <summary>
        /// Set by casting the constructor argument. If the object does not support connection
        /// points, the cast throws InvalidCastException.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one sink per added handler for both events, in the order they were added. It is
        /// null before Init runs and becomes null again after the last sink is removed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null means not connected. The add methods check it to decide whether Init must run
        /// first.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            // This IID is the one declared on _DStreamLinkEvents, so the lookup finds the point
            // for that event interface. A failing HRESULT from FindConnectionPoint surfaces as an
            // exception.
            System.Guid tmp = new System.Guid("4F9B1A14-5DAC-4CCE-8C28-E89DC0C2B148");
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmp, out pCP);
            this.m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(pCP));
            // Starts a fresh list. Init runs only while the connection point is null, so no live
            // sinks are lost.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        public void add_NewLink(_DStreamLinkEvents_NewLinkEventHandler value) {
            // Locking on this serializes all four add and remove methods, because they share the
            // list and the connection point.
            lock(this) {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DStreamLinkEvents_SinkHelper sinkHelper = new _DStreamLinkEvents_SinkHelper();
                int cookie = 0;
                // Advise runs before the delegate is stored. A callback that arrives in between
                // reaches the sink, and the null check drops it. If Advise throws, nothing is
                // added to the list.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_NewLinkDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        public void remove_NewLink(_DStreamLinkEvents_NewLinkEventHandler value) {
            lock(this) {
                // A null list means there are no sinks, so removing any handler does nothing.
                if ((this.m_aEventSinkHelpers != null)) {
                    int index = 0;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (
                    ; (index < count); index = (index + 1)) {
                        _DStreamLinkEvents_SinkHelper sinkHelper = ((_DStreamLinkEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        // Delegate Equals compares target and method, so only the first matching
                        // sink is removed. A handler that was added twice needs two removals.
                        if (((sinkHelper.m_NewLinkDelegate != null) 
                                    && sinkHelper.m_NewLinkDelegate.Equals(value))) {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // count was read before RemoveAt, so count 1 means the list is now
                            // empty. For example, with two sinks the first removal sees count 2
                            // and keeps the connection point. The second removal sees 1, releases
                            // the point and clears both fields, so the next add runs Init again.
                            if ((count <= 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Follows the same steps as add_NewLink, but stores the handler in the error delegate, so
        /// this sink forwards only errorGetNewLink.
        /// </summary>
        public void add_errorGetNewLink(_DStreamLinkEvents_errorGetNewLinkEventHandler value) {
            lock(this) {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DStreamLinkEvents_SinkHelper sinkHelper = new _DStreamLinkEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_errorGetNewLinkDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Checks only sinks that hold an error delegate, so it never removes a NewLink
        /// subscription. Since both events share the list, removing the last sink of either kind
        /// releases the connection point.
        /// </summary>
        public void remove_errorGetNewLink(_DStreamLinkEvents_errorGetNewLinkEventHandler value) {
            lock(this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int index = 0;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (
                    ; (index < count); index = (index + 1)) {
                        _DStreamLinkEvents_SinkHelper sinkHelper = ((_DStreamLinkEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_errorGetNewLinkDelegate != null) 
                                    && sinkHelper.m_errorGetNewLinkDelegate.Equals(value))) {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count <= 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Only stores the container. No COM call happens until the first handler is added.
        /// </summary>
        public _DStreamLinkEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        public void Dispose() {
            // Finalize is protected, so it is invoked through reflection. Invoke dispatches to the
            // most derived override. SuppressFinalize then stops the GC from running it again.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// StreamLinkClass
    /// </summary>
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [ComSourceInterfacesAttribute(typeof(_DStreamLinkEvents))]
    [GuidAttribute("793F60CF-86C5-4A98-B87D-AF7C3F6F82AA")]
    [ComImportAttribute()]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    public class StreamLinkClass : _DStreamLink, StreamLink, _DStreamLinkEvents_Event {
        
        /// <summary>
        /// Dispatch id -552 is the standard COM id for an About box. The other members use ids 1 to
        /// 5, which must match _DStreamLink.
        /// </summary>
        [DispIdAttribute(-552)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AboutBox();
        
        [DispIdAttribute(1)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void getLink([MarshalAs(UnmanagedType.BStr)] string inUrl);
        
        /// <summary>
        /// The string comes back as a BSTR and is converted to a managed string. It is the only
        /// member with a return value.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispIdAttribute(2)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern string askForLink([MarshalAs(UnmanagedType.BStr)] string WebPage);
        
        [DispIdAttribute(3)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setProxy([MarshalAs(UnmanagedType.BStr)] string proxyName);
        
        [DispIdAttribute(4)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void toggleEvents();
        
        [DispIdAttribute(5)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void freeThread([MarshalAs(UnmanagedType.BStr)] string uid);
        
        /// <summary>
        /// Handlers attach through _DStreamLinkEvents, the event source interface named on the
        /// class. Its delegate signatures match that interface's methods.
        /// </summary>
        public virtual extern event _DStreamLinkEvents_NewLinkEventHandler NewLink;
        
        public virtual extern event _DStreamLinkEvents_errorGetNewLinkEventHandler errorGetNewLink;
    }
    
    /// <summary>
    /// _DStreamLink
    /// </summary>
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [GuidAttribute("FD6324E6-EC6D-4629-8685-89B379BE5EFE")]
    [ComImportAttribute()]
    public interface _DStreamLink {
        
        /// <summary>
        /// Dispatch-only interface, so calls go by these dispatch ids, not by
        /// vtable order.
        /// </summary>
        [DispIdAttribute(-552)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AboutBox();
        
        /// <summary>
        /// getLink returns nothing, so any result of the lookup does not come back from this call.
        /// </summary>
        [DispIdAttribute(1)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void getLink([MarshalAs(UnmanagedType.BStr)] string inUrl);
        
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispIdAttribute(2)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        string askForLink([MarshalAs(UnmanagedType.BStr)] string WebPage);
        
        [DispIdAttribute(3)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setProxy([MarshalAs(UnmanagedType.BStr)] string proxyName);
        
        [DispIdAttribute(4)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void toggleEvents();
        
        [DispIdAttribute(5)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void freeThread([MarshalAs(UnmanagedType.BStr)] string uid);
    }
    
    /// <summary>
    /// _DStreamLinkEvents
    /// </summary>
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [GuidAttribute("4F9B1A14-5DAC-4CCE-8C28-E89DC0C2B148")]
    [ComImportAttribute()]
    public interface _DStreamLinkEvents {
        
        /// <summary>
        /// The control invokes each sink by these dispatch ids: NewLink is 1 and errorGetNewLink is
        /// 2. The sink helper implements this interface, so it receives both.
        /// </summary>
        [DispIdAttribute(1)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void NewLink([MarshalAs(UnmanagedType.BStr)] string resultLink, [MarshalAs(UnmanagedType.BStr)] string resultTitle, [MarshalAs(UnmanagedType.BStr)] string uid, [MarshalAs(UnmanagedType.BStr)] string originalWebPage);
        
        [DispIdAttribute(2)]
        [PreserveSigAttribute()]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void errorGetNewLink([MarshalAs(UnmanagedType.BStr)] string uid, [MarshalAs(UnmanagedType.BStr)] string originalWebPage);
    }
    
    /// <summary>
    /// _DStreamLinkEvents_NewLinkEventHandler
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void _DStreamLinkEvents_NewLinkEventHandler([MarshalAs(UnmanagedType.BStr)] string resultLink, [MarshalAs(UnmanagedType.BStr)] string resultTitle, [MarshalAs(UnmanagedType.BStr)] string uid, [MarshalAs(UnmanagedType.BStr)] string originalWebPage);
    
    /// <summary>
    /// _DStreamLinkEvents_errorGetNewLinkEventHandler
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void _DStreamLinkEvents_errorGetNewLinkEventHandler([MarshalAs(UnmanagedType.BStr)] string uid, [MarshalAs(UnmanagedType.BStr)] string originalWebPage);
}
