namespace videoDownloaderLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// Dual, non-extensible and dispatchable. No InterfaceType is given, so
    /// calls go through the vtable and member order must match the native layout. Reordering
    /// members would misroute every call.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("043AD67C-2029-41BF-A681-26C97202224E")]
    public interface Ilink
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        void setLicenceKey(int key1, int key2, int key3, int key4);
        /// <summary>
        /// uid is passed by ref, so the component can write a value back into the caller's string.
        /// cancelDownload and the progress and end events also take a uid.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        void downloadFile([MarshalAs(UnmanagedType.BStr)] string url, [MarshalAs(UnmanagedType.BStr)] string outFile, [MarshalAs(UnmanagedType.BStr)] ref string uid);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(7)]
        void cancelDownload([MarshalAs(UnmanagedType.BStr)] string uid);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(8)]
        void getVideoLinkAsync([MarshalAs(UnmanagedType.BStr)] string Address);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(9)]
        void cancelALL();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        void setAccountSettings([MarshalAs(UnmanagedType.BStr)] string website, [MarshalAs(UnmanagedType.BStr)] string login, [MarshalAs(UnmanagedType.BStr)] string password);
    }
}
