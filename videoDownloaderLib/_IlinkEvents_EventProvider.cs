/*
 * Connects .NET event handlers to the COM connection point for _IlinkEvents. Each add_ method
 * finds the connection point on first use, advises a new sink helper that carries only the given
 * handler, and stores that helper, with its cookie, in a list. Each remove_ method unadvises the
 * first helper that holds an equal delegate. When that helper was the last one, it releases the
 * connection point and clears both fields, so the next add goes through Init again. Every add and
 * remove locks on the instance, so the list and the connection point change together.
 */
namespace videoDownloaderLib
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    internal sealed partial class _IlinkEvents_EventProvider : _IlinkEvents_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor; Init asks it for the connection point.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Null until the first add, and null again after the last handler is removed; add_ methods
        /// test it to decide whether to call Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// One sink helper per subscription. It is null whenever m_ConnectionPoint is null, and
        /// remove_ methods then do nothing.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        public void add_endDownload(_IlinkEvents_endDownloadEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _IlinkEvents_SinkHelper helper = new _IlinkEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the helper with the component and returns the cookie that
                // Unadvise needs later; if Advise throws, the helper never reaches the list.
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only this delegate is set, so this helper forwards endDownload and ignores the
                // two other events the component raises on every sink.
                helper.m_endDownloadDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        public void add_onLinkRetrieved(_IlinkEvents_onLinkRetrievedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _IlinkEvents_SinkHelper helper = new _IlinkEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_onLinkRetrievedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        public void add_progressDownload(_IlinkEvents_progressDownloadEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _IlinkEvents_SinkHelper helper = new _IlinkEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_progressDownloadDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// The cast throws here if the object is not a connection point container; the connection
        /// point itself is only looked up when a handler is added.
        /// </summary>
        public _IlinkEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) container;
        }

        public void Dispose()
        {
            // Invokes Finalize on this instance through reflection, then suppresses finalization
            // so the runtime does not run it a second time.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }

        private void Init()
        {
            IConnectionPoint point;
            // The GUID comes from the Guid attribute on _IlinkEvents, so it must equal the
            // component's outgoing interface ID.
            Guid iID_IlinkEvents = typeof(_IlinkEvents).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref iID_IlinkEvents, out point);
            this.m_ConnectionPoint = point;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public void remove_endDownload(_IlinkEvents_endDownloadEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    // The loop breaks right after RemoveAt, so shifted indexes never matter; only
                    // the first match goes, so a handler added twice needs two removes.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        _IlinkEvents_SinkHelper helper = (_IlinkEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        // Delegate Equals compares target and method, so a new delegate for the
                        // same method on the same object still matches; a handler that was never
                        // added changes nothing.
                        if ((helper.m_endDownloadDelegate != null) && helper.m_endDownloadDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count was read before RemoveAt, so count <= 1 means the list is now
                            // empty. Example: with two helpers, the first remove sees 2 and keeps
                            // the point; the second sees 1 and releases it.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        public void remove_onLinkRetrieved(_IlinkEvents_onLinkRetrievedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        _IlinkEvents_SinkHelper helper = (_IlinkEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_onLinkRetrievedDelegate != null) && helper.m_onLinkRetrievedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        public void remove_progressDownload(_IlinkEvents_progressDownloadEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        _IlinkEvents_SinkHelper helper = (_IlinkEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_progressDownloadDelegate != null) && helper.m_progressDownloadDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }
    }
}
