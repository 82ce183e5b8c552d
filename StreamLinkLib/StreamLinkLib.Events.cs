namespace StreamLinkLib {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// StreamLink, the coclass interface.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("FD6324E6-EC6D-4629-8685-89B379BE5EFE")]
    [CoClassAttribute(typeof(StreamLinkClass))]
    public interface StreamLink : _DStreamLink, _DStreamLinkEvents_Event {
    }
    
    /// <summary>
    /// _DStreamLinkEvents_Event
    /// </summary>
    [ComEventInterfaceAttribute(typeof(_DStreamLinkEvents), typeof(_DStreamLinkEvents_EventProvider))]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    [ComVisibleAttribute(false)]
    public interface _DStreamLinkEvents_Event {
        
        event _DStreamLinkEvents_NewLinkEventHandler NewLink;
        
        event _DStreamLinkEvents_errorGetNewLinkEventHandler errorGetNewLink;
    }
    
    internal sealed partial class _DStreamLinkEvents_EventProvider {
        
        event _DStreamLinkEvents_NewLinkEventHandler _DStreamLinkEvents_Event.NewLink {
            add { this.add_NewLink(value); }
            remove { this.remove_NewLink(value); }
        }
        
        event _DStreamLinkEvents_errorGetNewLinkEventHandler _DStreamLinkEvents_Event.errorGetNewLink {
            add { this.add_errorGetNewLink(value); }
            remove { this.remove_errorGetNewLink(value); }
        }
    }
}
