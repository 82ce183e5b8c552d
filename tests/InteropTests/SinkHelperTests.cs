using System;
using System.Collections.Generic;
using System.Runtime.InteropServices.ComTypes;
using Xunit;

namespace InteropTests
{
    // Each sink helper is advised for one handler: it forwards that event and drops the others.
    public class SinkHelperTests
    {
        private static T NewHelper<T>() => (T)Activator.CreateInstance(typeof(T), nonPublic: true);

        [Fact]
        public void LinkSinkForwardsOnlyTheEventItHolds()
        {
            var helper = NewHelper<videoDownloaderLib._IlinkEvents_SinkHelper>();
            var calls = new List<string>();
            helper.m_endDownloadDelegate = (uid, url, status) => calls.Add(uid + " " + url + " " + status);

            helper.onLinkRetrieved(1, "page", "title", "link");
            helper.progressDownload("uid", "url", "", 10, 5, 50, 1.0, 1, 1);
            helper.endDownload("uid", "url", 0);

            Assert.Equal(new[] { "uid url 0" }, calls);
        }

        [Fact]
        public void StreamLinkSinkForwardsOnlyTheEventItHolds()
        {
            var helper = NewHelper<StreamLinkLib._DStreamLinkEvents_SinkHelper>();
            var calls = new List<string>();
            helper.m_errorGetNewLinkDelegate = (uid, page) => calls.Add(uid + " " + page);

            helper.NewLink("link", "title", "uid", "page");
            helper.errorGetNewLink("uid", "page");

            Assert.Equal(new[] { "uid page" }, calls);
        }

        [Fact]
        public void MassDownloaderSinkForwardsItsEventAndDropsItWithoutHandler()
        {
            var helper = NewHelper<MassDownloaderLib._DMassDownloaderEvents_SinkHelper>();
            helper.downloadEvents("dropped", 1, 2, 3, 4f);
            var calls = new List<string>();
            helper.m_downloadEventsDelegate = (uid, status, total, written, bps) => calls.Add(uid + " " + status + " " + total + " " + written + " " + bps);

            helper.downloadEvents("uid", 1, 2, 3, 4f);

            Assert.Equal(new[] { "uid 1 2 3 4" }, calls);
        }

        // A connection point container in place of the COM object: it keeps what is advised.
        private sealed class Container : IConnectionPointContainer, IConnectionPoint
        {
            public readonly List<object> Sinks = new List<object>();
            public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { ppCP = this; }
            public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotSupportedException(); }
            public void Advise(object pUnkSink, out int pdwCookie) { Sinks.Add(pUnkSink); pdwCookie = Sinks.Count; }
            public void Unadvise(int dwCookie) { }
            public void GetConnectionInterface(out Guid pIID) { pIID = Guid.Empty; }
            public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { ppCPC = this; }
            public void EnumConnections(out IEnumConnections ppEnum) { throw new NotSupportedException(); }
        }

        [Fact]
        public void LinkEventProviderAdvisesASinkForEachHandlerAddedThroughTheEventInterface()
        {
            var container = new Container();
            var providerType = typeof(videoDownloaderLib._IlinkEvents_SinkHelper).Assembly.GetType("videoDownloaderLib._IlinkEvents_EventProvider");
            var events = (videoDownloaderLib._IlinkEvents_Event)Activator.CreateInstance(providerType, container);
            var calls = new List<string>();
            events.endDownload += (uid, url, status) => calls.Add("end " + status);
            events.onLinkRetrieved += (status, page, title, link) => calls.Add("link " + link);

            foreach (videoDownloaderLib._IlinkEvents sink in container.Sinks)
            {
                sink.endDownload("uid", "url", 0);
                sink.onLinkRetrieved(1, "page", "title", "media");
            }

            Assert.Equal(new[] { "end 0", "link media" }, calls);
        }
    }
}
