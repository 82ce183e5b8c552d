/*
 * Handler signature for endDownload, which receives a download's uid, url and integer status.
 */
namespace videoDownloaderLib
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _IlinkEvents_endDownloadEventHandler([MarshalAs(UnmanagedType.BStr)] string uid, [MarshalAs(UnmanagedType.BStr)] string url, int status);
}
