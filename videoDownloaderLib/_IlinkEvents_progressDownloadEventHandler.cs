/*
 * Handler signature for progressDownload, which carries the uid, source url, res, total and done
 * amounts, percent, kbps, and elapsed and remaining time.
 */
namespace videoDownloaderLib
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _IlinkEvents_progressDownloadEventHandler([MarshalAs(UnmanagedType.BStr)] string uid, [MarshalAs(UnmanagedType.BStr)] string urlSource, [MarshalAs(UnmanagedType.BStr)] string res, double total, double done, int percent, double kbps, int elapsedTime, int remainingTime);
}
