/*
 * Handler signature for onLinkRetrieved, which receives a status, the original web page, a title
 * and res.
 */
namespace videoDownloaderLib
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _IlinkEvents_onLinkRetrievedEventHandler(int status, [MarshalAs(UnmanagedType.BStr)] string originalWebPage, [MarshalAs(UnmanagedType.BStr)] string title, [MarshalAs(UnmanagedType.BStr)] string res);
}
