namespace videoDownloaderLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// This is a pure dispatch interface, so the component raises these events by
    /// DispId, not by position. Each DispId must match the component's, and member order here does
    /// not matter.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("D0720F0F-35C5-42E2-B173-2360BC36532F"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IlinkEvents
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        void onLinkRetrieved(int status, [MarshalAs(UnmanagedType.BStr)] string originalWebPage, [MarshalAs(UnmanagedType.BStr)] string title, [MarshalAs(UnmanagedType.BStr)] string res);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void progressDownload([MarshalAs(UnmanagedType.BStr)] string uid, [MarshalAs(UnmanagedType.BStr)] string urlSource, [MarshalAs(UnmanagedType.BStr)] string res, double total, double done, int percent, double kbps, int elapsedTime, int remainingTime);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        void endDownload([MarshalAs(UnmanagedType.BStr)] string uid, [MarshalAs(UnmanagedType.BStr)] string url, int status);
    }
}
