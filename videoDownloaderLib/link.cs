namespace videoDownloaderLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The coclass interface, as the type-library importer writes it. Its CoClass is the stand-in
    /// videoDownloader (stubs/), because there is no COM under Mono to create linkClass.
    /// </summary>
    [ComImport, Guid("043AD67C-2029-41BF-A681-26C97202224E"), CoClass(typeof(videoDownloader))]
    public interface link : Ilink, _IlinkEvents_Event
    {
    }
}
