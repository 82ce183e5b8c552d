/*
 * Hosts a COM control in a Windows Forms AxHost so that a form can call its download methods and
 * receive its progress callbacks as a .NET event. AxHost drives the lifecycle. AttachInterfaces
 * casts the hosted object into ocx, and CreateSink connects an AxMassDownloaderEventMulticaster to
 * the control's event connection point. Each public method checks ocx and forwards its arguments
 * unchanged, so none of them works before the control is created and attached. Callbacks travel
 * from the multicaster into RaiseOndownloadEvents, which fires downloadEvents with the host as
 * sender.
 */
using System;
using System.Runtime.InteropServices;
namespace AxMassDownloaderLib
{
#pragma warning disable 0108

	[System.ComponentModel.DesignTimeVisibleAttribute(true)]
	[System.Windows.Forms.AxHost.ClsidAttribute("{bd4957ec-09cd-4f91-a1fc-b4a0efadd544}")]
	[System.ComponentModel.DefaultEvent("downloadEvents")]
	public class AxMassDownloader : System.Windows.Forms.AxHost 
	{
		/// <summary>
		/// Set by AttachInterfaces. It stays null until the control exists or if the cast fails,
		/// and then every wrapper method throws InvalidActiveXStateException.
		/// </summary>
		private MassDownloaderLib._DMassDownloader ocx;
		private AxMassDownloaderEventMulticaster eventMulticaster;
		/// <summary>
		/// Holds the subscription made in CreateSink, so that DetachSink can disconnect that same
		/// connection.
		/// </summary>
		private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

		/// <summary>
		/// This GUID must match the ClsidAttribute above, because AxHost uses it to create the COM
		/// control.
		/// </summary>
		public AxMassDownloader() : base("bd4957ec-09cd-4f91-a1fc-b4a0efadd544")
		{
			// Routes the host's about-box request through the AboutBox wrapper below.
			SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));		
		}


		public event _DMassDownloaderEvents_downloadEventsEventHandler downloadEvents;
        		public virtual void AboutBox()
		{
            // Every wrapper opens with this guard: when no control is attached it throws, naming
            // the member and marking it as a method invocation, rather than dereferencing null.
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
			ocx.AboutBox();

		}

		public virtual Int32 getURLFileSize(string inURL)
		{
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("getURLFileSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
			Int32 RetVal = ocx.getURLFileSize(inURL);

			return RetVal;
		}

		public virtual System.String downloadMyFile(string uRLToDownload, string ouputFileName)
		{
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("downloadMyFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
			System.String RetVal = ocx.downloadMyFile(uRLToDownload, ouputFileName);

			return RetVal;
		}

		public virtual void setProxy(string proxyName)
		{
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("setProxy", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
			ocx.setProxy(proxyName);

		}

		public virtual Int32 forceExit(string uid)
		{
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("forceExit", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
			Int32 RetVal = ocx.forceExit(uid);

			return RetVal;
		}

		public virtual void restartDownload(string uid)
		{
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("restartDownload", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
			ocx.restartDownload(uid);

		}

		public virtual void pauseDownload(string uid)
		{
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("pauseDownload", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
			ocx.pauseDownload(uid);

		}

		public virtual void cancelDwnload(string uid)
		{
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("cancelDwnload", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
			ocx.cancelDwnload(uid);

		}

		public virtual void freeThread(string uid)
		{
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("freeThread", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
			ocx.freeThread(uid);

		}

		public virtual void toggleEvents()
		{
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("toggleEvents", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
			ocx.toggleEvents();

		}

		/// <summary>
		/// The four ref arguments pass straight through, so the control writes its results into the
		/// caller's variables, and their starting values go in as inputs.
		/// </summary>
		public virtual void currentStatus(string uid, ref Int32 status, ref Int32 totalSize, ref Int32 realizedSize, ref Int32 bps)
		{
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("currentStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
			ocx.currentStatus(uid, ref status, ref totalSize, ref realizedSize, ref bps);

		}

		public virtual Byte isResumable(string uid)
		{
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("isResumable", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
			Byte RetVal = ocx.isResumable(uid);

			return RetVal;
		}

		/// <summary>
		/// The two fields are set in order. If building the cookie throws, eventMulticaster exists
		/// but cookie stays null, the catch discards the exception, and no events arrive.
		/// </summary>
		protected override void CreateSink()
		{
			try 
			{
				eventMulticaster = new AxMassDownloaderEventMulticaster(this);
				cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(MassDownloaderLib._DMassDownloaderEvents));
			}
			catch(System.Exception)
			{
			}			
		}


		/// <summary>
		/// If CreateSink never set cookie, Disconnect throws a NullReferenceException, which the
		/// catch discards.
		/// </summary>
		protected override void DetachSink()
		{
			try
			{
				cookie.Disconnect();
			}
			catch(System.Exception)
			{
			}
		}


		protected override void AttachInterfaces()
		{
			try
			{
				// Casts the hosted object to the interface that all the wrappers call. If the cast
				// fails, the catch leaves ocx null.
				ocx = (MassDownloaderLib._DMassDownloader)GetOcx();
			}
			catch(System.Exception)
			{
			}
		}
		
		
		#region Event Delegates and Event

		internal void RaiseOndownloadEvents(object sender, _DMassDownloaderEvents_downloadEventsEvent e)
		{
			// Skips raising the event when no handler is attached.
			if(downloadEvents != null)
				downloadEvents(sender, e);
		}

		#endregion
	}

	/// <summary>
	/// Carries one callback's five arguments as public fields. The constructor copies them in the
	/// order the callback receives them.
	/// </summary>
	public class _DMassDownloaderEvents_downloadEventsEvent
	{

		public string uid;

		public Int32 status;

		public Int32 byteTotal;

		public Int32 byteWritten;

		/// <summary>
		/// This value is a float, while currentStatus reports bps as Int32.
		/// </summary>
		public System.Single bps;

		public _DMassDownloaderEvents_downloadEventsEvent(string uid, Int32 status, Int32 byteTotal, Int32 byteWritten, System.Single bps)
		{
			this.uid = uid;
			this.status = status;
			this.byteTotal = byteTotal;
			this.byteWritten = byteWritten;
			this.bps = bps;
		}
	}

	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	public class AxMassDownloaderEventMulticaster : MassDownloaderLib._DMassDownloaderEvents
	{
		
		/// <summary>
		/// The host whose event this sink raises, set once in the constructor.
		/// </summary>
		private AxMassDownloader parent;

		public AxMassDownloaderEventMulticaster(AxMassDownloader parent)
		{
			this.parent = parent;
		}

		/// <summary>
		/// Called by the COM control through the connection point. It passes parent as the sender,
		/// so handlers see the AxMassDownloader rather than this sink.
		/// </summary>
		public virtual void downloadEvents(string uid, Int32 status, Int32 byteTotal, Int32 byteWritten, float bps)
		{
			_DMassDownloaderEvents_downloadEventsEvent e = new _DMassDownloaderEvents_downloadEventsEvent(uid, status, byteTotal, byteWritten, bps);
			parent.RaiseOndownloadEvents(parent, e);
		}

	}

	/// <summary>
	/// Every handler attached to downloadEvents must have this signature.
	/// </summary>
	public delegate void _DMassDownloaderEvents_downloadEventsEventHandler(object sender, _DMassDownloaderEvents_downloadEventsEvent e);

}
