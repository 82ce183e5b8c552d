/*
 * Forwards events from the component to at most one .NET handler per instance; each method calls
 * its delegate when it is set and otherwise returns doing nothing.
 */
namespace videoDownloaderLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Hidden, with no class interface. The provider advises one instance per subscribed
    /// handler and sets only one of its three delegates.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class _IlinkEvents_SinkHelper : _IlinkEvents
    {
        /// <summary>
        /// Cookie returned by Advise; the provider passes it to Unadvise when it removes this
        /// helper.
        /// </summary>
        public int m_dwCookie;
        public _IlinkEvents_onLinkRetrievedEventHandler m_onLinkRetrievedDelegate;
        public _IlinkEvents_progressDownloadEventHandler m_progressDownloadDelegate;
        public _IlinkEvents_endDownloadEventHandler m_endDownloadDelegate;

        /// <summary>
        /// Starts with cookie 0 and no delegates; the provider sets the cookie and one delegate
        /// right after Advise.
        /// </summary>
        internal _IlinkEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_onLinkRetrievedDelegate = null;
            this.m_progressDownloadDelegate = null;
            this.m_endDownloadDelegate = null;
        }

        /// <summary>
        /// The component calls every advised sink for each event, so sinks that carry another
        /// delegate reach here with a null delegate and do nothing.
        /// </summary>
        public void onLinkRetrieved(int status, string originalWebPage, string title, string res)
        {
            if (this.m_onLinkRetrievedDelegate != null)
            {
                this.m_onLinkRetrievedDelegate(status, originalWebPage, title, res);
            }
        }

        public void progressDownload(string uid, string urlSource, string res, double total, double done, int percent, double kbps, int elapsedTime, int remainingTime)
        {
            if (this.m_progressDownloadDelegate != null)
            {
                this.m_progressDownloadDelegate(uid, urlSource, res, total, done, percent, kbps, elapsedTime, remainingTime);
            }
        }

        public void endDownload(string uid, string url, int status)
        {
            if (this.m_endDownloadDelegate != null)
            {
                this.m_endDownloadDelegate(uid, url, status);
            }
        }
    }
}
