/*
 * Declares the creatable COM class behind Ilink. All six methods are extern and run in the
 * component under the same DispIds as Ilink, and its three events come from the _IlinkEvents
 * source interface named in ComSourceInterfaces.
 */
namespace videoDownloaderLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Creatable coclass. ComSourceInterfaces lists its event interfaces as null-separated
    /// names ending in a double null.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("videoDownloaderLib._IlinkEvents\0\0"), Guid("5A5B84F8-C42E-4AF1-A928-2EA13723214A"), ClassInterface(ClassInterfaceType.None)]
    public class linkClass : Ilink, link, _IlinkEvents_Event
    {
        /// <summary>
        /// Calls on the class go through the interface that each member implements, so the member
        /// order here can differ from Ilink's, where setLicenceKey comes first.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern void downloadFile([MarshalAs(UnmanagedType.BStr)] string url, [MarshalAs(UnmanagedType.BStr)] string outFile, [MarshalAs(UnmanagedType.BStr)] ref string uid);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(7)]
        public virtual extern void cancelDownload([MarshalAs(UnmanagedType.BStr)] string uid);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(8)]
        public virtual extern void getVideoLinkAsync([MarshalAs(UnmanagedType.BStr)] string Address);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(9)]
        public virtual extern void cancelALL();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        public virtual extern void setAccountSettings([MarshalAs(UnmanagedType.BStr)] string website, [MarshalAs(UnmanagedType.BStr)] string login, [MarshalAs(UnmanagedType.BStr)] string password);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        public virtual extern void setLicenceKey(int key1, int key2, int key3, int key4);
        /// <summary>
        /// Extern events whose add and remove accessors the runtime supplies; their handler types
        /// are the delegates declared for _IlinkEvents.
        /// </summary>
        public virtual extern event _IlinkEvents_onLinkRetrievedEventHandler onLinkRetrieved;
        public virtual extern event _IlinkEvents_progressDownloadEventHandler progressDownload;
        public virtual extern event _IlinkEvents_endDownloadEventHandler endDownload;
    }
}
