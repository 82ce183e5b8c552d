/*
 * Wraps an ActiveX control, identified by a CLSID, in a Windows Forms AxHost so .NET code can call
 * its methods and receive its events. AxHost calls AttachInterfaces to fetch the control's
 * interface into ocx, and every wrapper method throws InvalidActiveXStateException while ocx is
 * still null; otherwise it forwards the call. CreateSink registers a multicaster at the control's
 * event connection point. The control calls the multicaster, which packs the arguments into an
 * event object and routes them through the parent's Raise methods to the .NET events.
 */
using System;
using System.Runtime.InteropServices;
using System.ComponentModel;
using System.Windows.Forms;

namespace AxStreamLinkLib
{	
	/// <Summary>
	/// Activex Control: StreamLink
	/// Guid: {793f60cf-86c5-4a98-b87d-af7c3f6f82aa}
	/// Version: 1.0
	/// </Summary>
	[DefaultEvent("NewLink")]
	[DesignTimeVisible(true)]
	[ClsidAttribute("{793f60cf-86c5-4a98-b87d-af7c3f6f82aa}")]
	public class AxStreamLink : AxHost
	{
		/// <summary>
		/// Stays null until AttachInterfaces succeeds, which is why each method checks it first.
		/// </summary>
		private StreamLinkLib._DStreamLink ocx;
		private AxStreamLinkEventMulticaster eventMulticaster;
		/// <summary>
		/// Keeps the registration made in CreateSink so that DetachSink can disconnect it.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;
		
		/// <summary>
		/// The base constructor receives the same CLSID as the class attribute, and AxHost uses it
		/// to create the control.
		/// </summary>
		public AxStreamLink() : base("793f60cf-86c5-4a98-b87d-af7c3f6f82aa") {
			SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(AboutBox));
		}

		public event _DStreamLinkEvents_NewLinkEventHandler NewLink;

		public event _DStreamLinkEvents_errorGetNewLinkEventHandler errorGetNewLink;

		public virtual void AboutBox() {
			if (ocx == null) {
				// A call made before the control is attached fails here with a descriptive
				// exception instead of a null reference.
				throw new InvalidActiveXStateException("AboutBox", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.AboutBox();
		}

		public virtual void getLink(string inUrl) {
			if (ocx == null) {
				throw new InvalidActiveXStateException("getLink", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.getLink(inUrl);
		}

		public virtual string askForLink(string webPage) {
			if (ocx == null) {
				throw new InvalidActiveXStateException("askForLink", ActiveXInvokeKind.MethodInvoke);
			}
			string retVal =  ocx.askForLink(webPage);
			return retVal;
		}

		public virtual void setProxy(string proxyName) {
			if (ocx == null) {
				throw new InvalidActiveXStateException("setProxy", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.setProxy(proxyName);
		}

		public virtual void toggleEvents() {
			if (ocx == null) {
				throw new InvalidActiveXStateException("toggleEvents", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.toggleEvents();
		}

		public virtual void freeThread(string uid) {
			if (ocx == null) {
				throw new InvalidActiveXStateException("freeThread", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.freeThread(uid);
		}
		
		protected override void CreateSink() {			
			try {
				eventMulticaster = new AxStreamLinkEventMulticaster(this);
				// Failures are swallowed, so if the connection fails, NewLink and errorGetNewLink
				// never fire and cookie stays null.
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(StreamLinkLib._DStreamLinkEvents));
			}
			catch (Exception) {				
			}								
		}

		protected override void DetachSink() {			
			try {
				// If CreateSink failed, cookie is null, and the resulting exception is swallowed
				// by the catch.
				cookie.Disconnect();
			}
			catch (Exception) {				
			}								
		}

		protected override void AttachInterfaces() {			
			try {
				// A swallowed failure leaves ocx null, so every later method call throws
				// InvalidActiveXStateException.
				ocx = (StreamLinkLib._DStreamLink)GetOcx();				
			}
			catch (Exception) {				
			}								
		}

		internal void RaiseOnNewLink(object sender, _DStreamLinkEvents_NewLinkEvent e) {
			// With no subscriber, the control's callback is dropped.
			if (NewLink != null) {
				NewLink(sender, e);
			}			
		}

		internal void RaiseOnerrorGetNewLink(object sender, _DStreamLinkEvents_errorGetNewLinkEvent e) {
			if (errorGetNewLink != null) {
				errorGetNewLink(sender, e);
			}			
		}
	}

	/// <summary>
	/// Carries the four string arguments of the control's NewLink callback as public fields.
	/// </summary>
	public class _DStreamLinkEvents_NewLinkEvent
	{
		public string resultLink;
		public string resultTitle;
		public string uid;
		public string originalWebPage;
		
		public _DStreamLinkEvents_NewLinkEvent(string resultLink, string resultTitle, string uid, string originalWebPage) {
			this.resultLink = resultLink;
			this.resultTitle = resultTitle;
			this.uid = uid;
			this.originalWebPage = originalWebPage;
		}
	}

	/// <summary>
	/// Carries the arguments of the control's errorGetNewLink callback.
	/// </summary>
	public class _DStreamLinkEvents_errorGetNewLinkEvent
	{
		public string uid;
		public string originalWebPage;
		
		public _DStreamLinkEvents_errorGetNewLinkEvent(string uid, string originalWebPage) {
			this.uid = uid;
			this.originalWebPage = originalWebPage;
		}
	}

	/// <summary>
	/// With ClassInterfaceType.None, COM sees only the implemented event interface and no generated
	/// class interface.
	/// </summary>
	[ClassInterfaceAttribute(ClassInterfaceType.None)]
	public class AxStreamLinkEventMulticaster : StreamLinkLib._DStreamLinkEvents 
	{
		private AxStreamLink parent;

		public AxStreamLinkEventMulticaster(AxStreamLink parent) {
			this.parent = parent;
		}
		
		public virtual void NewLink(string resultLink, string resultTitle, string uid, string originalWebPage) {
			_DStreamLinkEvents_NewLinkEvent e = new _DStreamLinkEvents_NewLinkEvent(resultLink, resultTitle, uid, originalWebPage);
			// The sender is the wrapper rather than the multicaster, so handlers see the control
			// they subscribed to.
			parent.RaiseOnNewLink(parent, e);
		}

		public virtual void errorGetNewLink(string uid, string originalWebPage) {
			_DStreamLinkEvents_errorGetNewLinkEvent e = new _DStreamLinkEvents_errorGetNewLinkEvent(uid, originalWebPage);
			parent.RaiseOnerrorGetNewLink(parent, e);
		}
	}
	public delegate void _DStreamLinkEvents_NewLinkEventHandler(object sender, _DStreamLinkEvents_NewLinkEvent e);
	public delegate void _DStreamLinkEvents_errorGetNewLinkEventHandler(object sender, _DStreamLinkEvents_errorGetNewLinkEvent e);
}
