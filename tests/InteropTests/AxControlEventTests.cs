using System.Runtime.Serialization;
using Xunit;

namespace InteropTests
{
    // AxHost cannot host an ActiveX control under Mono, so the controls are made without their
    // constructor; the event path from the multicaster to the .NET event is the control's own.
    public class AxControlEventTests
    {
        private static T WithoutConstructor<T>() => (T)FormatterServices.GetUninitializedObject(typeof(T));

        [Fact]
        public void AxStreamLinkRaisesNewLinkAndErrorGetNewLinkWithTheControlsArguments()
        {
            var control = WithoutConstructor<AxStreamLinkLib.AxStreamLink>();
            object newLinkSender = null, errorSender = null;
            AxStreamLinkLib._DStreamLinkEvents_NewLinkEvent newLink = null;
            AxStreamLinkLib._DStreamLinkEvents_errorGetNewLinkEvent error = null;
            control.NewLink += (s, e) => { newLinkSender = s; newLink = e; };
            control.errorGetNewLink += (s, e) => { errorSender = s; error = e; };
            var multicaster = new AxStreamLinkLib.AxStreamLinkEventMulticaster(control);

            multicaster.NewLink("http://127.0.0.1/v.flv", "Title", "uid1", "http://127.0.0.1/page");
            multicaster.errorGetNewLink("uid2", "http://127.0.0.1/other");

            Assert.Same(control, newLinkSender);
            Assert.Equal(new[] { "http://127.0.0.1/v.flv", "Title", "uid1", "http://127.0.0.1/page" }, new[] { newLink.resultLink, newLink.resultTitle, newLink.uid, newLink.originalWebPage });
            Assert.Same(control, errorSender);
            Assert.Equal(new[] { "uid2", "http://127.0.0.1/other" }, new[] { error.uid, error.originalWebPage });
        }

        [Fact]
        public void AxMassDownloaderRaisesDownloadEventsWithTheControlsArguments()
        {
            var control = WithoutConstructor<AxMassDownloaderLib.AxMassDownloader>();
            object sender = null;
            AxMassDownloaderLib._DMassDownloaderEvents_downloadEventsEvent args = null;
            control.downloadEvents += (s, e) => { sender = s; args = e; };

            new AxMassDownloaderLib.AxMassDownloaderEventMulticaster(control).downloadEvents("uid", 3, 2048, 512, 1.5f);

            Assert.Same(control, sender);
            Assert.Equal("uid", args.uid);
            Assert.Equal(new[] { 3, 2048, 512 }, new[] { args.status, args.byteTotal, args.byteWritten });
            Assert.Equal(1.5f, args.bps);
        }

        [Fact]
        public void AControlWithNoHandlerDropsTheEvent()
        {
            var control = WithoutConstructor<AxStreamLinkLib.AxStreamLink>();
            new AxStreamLinkLib.AxStreamLinkEventMulticaster(control).NewLink("a", "b", "c", "d");
        }
    }
}
