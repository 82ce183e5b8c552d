namespace MassDownloaderLib {
    
    
    /// <summary>
    /// MassDownloader, the coclass interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("FF3E4D66-2739-4A26-9F21-57123F4B81B9")]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(MassDownloaderClass))]
    public interface MassDownloader : _DMassDownloader, _DMassDownloaderEvents_Event {
    }
    
    /// <summary>
    /// _DMassDownloaderEvents_Event
    /// </summary>
    [System.Runtime.InteropServices.ComEventInterfaceAttribute(typeof(_DMassDownloaderEvents), typeof(_DMassDownloaderEvents_EventProvider))]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public interface _DMassDownloaderEvents_Event {
        
        event _DMassDownloaderEvents_downloadEventsEventHandler downloadEvents;
    }
    
    internal sealed partial class _DMassDownloaderEvents_EventProvider {
        
        event _DMassDownloaderEvents_downloadEventsEventHandler _DMassDownloaderEvents_Event.downloadEvents {
            add { this.add_downloadEvents(value); }
            remove { this.remove_downloadEvents(value); }
        }
    }
}
