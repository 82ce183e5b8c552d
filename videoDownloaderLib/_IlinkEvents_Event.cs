namespace videoDownloaderLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The .NET events of _IlinkEvents; on a COM object they are served by the event provider.
    /// </summary>
    [ComEventInterface(typeof(_IlinkEvents), typeof(_IlinkEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _IlinkEvents_Event
    {
        event _IlinkEvents_onLinkRetrievedEventHandler onLinkRetrieved;
        event _IlinkEvents_progressDownloadEventHandler progressDownload;
        event _IlinkEvents_endDownloadEventHandler endDownload;
    }

    internal sealed partial class _IlinkEvents_EventProvider
    {
        event _IlinkEvents_onLinkRetrievedEventHandler _IlinkEvents_Event.onLinkRetrieved
        {
            add { add_onLinkRetrieved(value); }
            remove { remove_onLinkRetrieved(value); }
        }

        event _IlinkEvents_progressDownloadEventHandler _IlinkEvents_Event.progressDownload
        {
            add { add_progressDownload(value); }
            remove { remove_progressDownload(value); }
        }

        event _IlinkEvents_endDownloadEventHandler _IlinkEvents_Event.endDownload
        {
            add { add_endDownload(value); }
            remove { remove_endDownload(value); }
        }
    }
}
