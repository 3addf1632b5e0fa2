// Stand-in for the Gecko control library and its engine (XULRunner), which no package registry
// serves: the engine's component registry, preferences, strings, files, downloads and logins,
// with only the members that EvsaVex and its print service call.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;

namespace Gecko
{
	/// <summary>The engine's component registry, looked up by contract ID.</summary>
	public static class Xpcom
	{
		static readonly Dictionary<string, Func<object>> factories = new Dictionary<string, Func<object>>
		{
			{ "@mozilla.org/login-manager;1", () => new LoginManager() },
			{ "@mozilla.org/download-manager;1", () => new DownloadManager() },
			{ "@mozilla.org/embedding/browser/nsWebBrowserPersist;1", () => new WebBrowserPersist() },
			{ "@mozilla.org/file/local;1", () => new LocalFile() },
		};
		static readonly Dictionary<string, object> services = new Dictionary<string, object>();

		/// <summary>The real engine loads its files from binDirectory; the stand-in has none to load.</summary>
		public static void Initialize(string binDirectory) { }

		internal static void RegisterFactory(string contractID, Func<object> create)
		{
			factories[contractID] = create;
			services.Remove(contractID);
		}

		public static T GetService<T>(string contractID)
		{
			object service;
			if (!services.TryGetValue(contractID, out service))
				services[contractID] = service = CreateInstance<T>(contractID);
			return (T)service;
		}

		public static T CreateInstance<T>(string contractID)
		{
			Func<object> create;
			if (!factories.TryGetValue(contractID, out create))
				throw new System.Runtime.InteropServices.COMException("Component not registered: " + contractID);
			return (T)create();
		}
	}

	/// <summary>Names a component's contract ID on its factory class.</summary>
	[AttributeUsage(AttributeTargets.Class)]
	public class ContractIDAttribute : Attribute
	{
		public ContractIDAttribute(string contractID) { ContractID = contractID; }
		public string ContractID { get; private set; }
	}

	/// <summary>A factory that registers itself under its class's [ContractID].</summary>
	public abstract class BaseNsFactory<TFactory> where TFactory : BaseNsFactory<TFactory>, new()
	{
		protected abstract object CreateInstance();

		public static void Register()
		{
			var id = (ContractIDAttribute)Attribute.GetCustomAttribute(typeof(TFactory), typeof(ContractIDAttribute));
			Xpcom.RegisterFactory(id.ContractID, new TFactory().CreateInstance);
		}
	}

	public class GenericOneClassNsFactory<TFactory, TService> : BaseNsFactory<TFactory>
		where TFactory : GenericOneClassNsFactory<TFactory, TService>, new()
		where TService : new()
	{
		protected override object CreateInstance() { return new TService(); }
	}

	/// <summary>A branch of preferences: name to value.</summary>
	public class GeckoPreferences
	{
		/// <summary>
		/// Default and User are separate dictionaries here, so User gives null for a name set only
		/// on Default; in the engine, a name with no user value reads as its default value.
		/// </summary>
		static readonly GeckoPreferences defaults = new GeckoPreferences(), user = new GeckoPreferences();
		readonly Dictionary<string, object> values = new Dictionary<string, object>();

		public static GeckoPreferences Default { get { return defaults; } }
		public static GeckoPreferences User { get { return user; } }

		public object this[string name]
		{
			get { object v; return values.TryGetValue(name, out v) ? v : null; }
			set { values[name] = value; }
		}
	}

	public class nsAString : IDisposable
	{
		public nsAString(string value) { Value = value; }
		internal string Value;
		public override string ToString() { return Value; }
		public void Dispose() { }
	}

	public class nsAUTF8StringBase
	{
		string data;
		public void SetData(string value) { data = value; }
		public override string ToString() { return data; }
	}

	public struct JsVal { }

	public interface nsIXPCComponents_Utils
	{
		JsVal Import(nsAUTF8StringBase aResourceURI, JsVal targetObj, IntPtr jsContext, int argc);
	}

	public interface nsIURI { }

	class Uri : nsIURI
	{
		public readonly System.Uri Value;
		public Uri(string spec) { Value = new System.Uri(spec); }
	}

	public static class IOService
	{
		public static nsIURI CreateNsIUri(string url) { return new Uri(url); }
	}

	public interface nsILocalFile
	{
		void InitWithPath(nsAString filePath);
	}

	class LocalFile : nsILocalFile
	{
		string path;
		/// <summary>
		/// Any string is stored here, relative paths included; the engine's initWithPath rejects a
		/// path that is not absolute.
		/// </summary>
		public void InitWithPath(nsAString filePath) { path = filePath.Value; }
	}

	public interface nsIRequest { }
	public interface nsIWebProgress { }
	public interface nsIObserver { }
	public interface nsIDOMWindow { }
	public interface nsIWebBrowserPrint { }
	public interface nsIPrintProgressParams { }

	public interface nsIPrintSettings
	{
		void SetPrinterNameAttribute(string aPrinterName);
	}

	class PrintSettings : nsIPrintSettings
	{
		string printerName = "";
		public void SetPrinterNameAttribute(string aPrinterName) { printerName = aPrinterName; }
	}

	public interface nsIPrintingPromptService
	{
		void ShowPrintDialog(nsIDOMWindow parent, nsIWebBrowserPrint webBrowserPrint, nsIPrintSettings printSettings);
		void ShowProgress(nsIDOMWindow parent, nsIWebBrowserPrint webBrowserPrint, nsIPrintSettings printSettings, nsIObserver openDialogObserver, bool isForPrinting, ref nsIWebProgressListener webProgressListener, ref nsIPrintProgressParams printProgressParams, ref bool notifyOnOpen);
		void ShowPageSetup(nsIDOMWindow parent, nsIPrintSettings printSettings, nsIObserver aObs);
		void ShowPrinterProperties(nsIDOMWindow parent, string printerName, nsIPrintSettings printSettings);
	}

	public interface nsIWebProgressListener
	{
		void OnStateChange(nsIWebProgress aWebProgress, nsIRequest aRequest, uint aStateFlags, int aStatus);
		void OnProgressChange(nsIWebProgress aWebProgress, nsIRequest aRequest, int aCurSelfProgress, int aMaxSelfProgress, int aCurTotalProgress, int aMaxTotalProgress);
		void OnLocationChange(nsIWebProgress aWebProgress, nsIRequest aRequest, nsIURI aLocation, uint aFlags);
		void OnStatusChange(nsIWebProgress aWebProgress, nsIRequest aRequest, int aStatus, string aMessage);
		void OnSecurityChange(nsIWebProgress aWebProgress, nsIRequest aRequest, uint aState);
	}

	/// <summary>Saves a source address to a target file, reporting to its progress listener.</summary>
	public interface nsIWebBrowserPersist
	{
		void SetPersistFlagsAttribute(uint aPersistFlags);
		void SetProgressListenerAttribute(nsIWebProgressListener aProgressListener);
		void SaveURI(nsIURI aURI, object aCacheKey, nsIURI aReferrer, object aPostData, string aExtraHeaders, object aFile, object aPrivacyContext);
	}

	class WebBrowserPersist : nsIWebBrowserPersist
	{
		const uint STATE_START = 1, STATE_STOP = 16;
		uint flags;
		nsIWebProgressListener listener;

		public void SetPersistFlagsAttribute(uint aPersistFlags) { flags = aPersistFlags; }
		public void SetProgressListenerAttribute(nsIWebProgressListener aProgressListener) { listener = aProgressListener; }

		/// <summary>
		/// Here the save runs synchronously, and the flags, cache key, referrer, post data, extra
		/// headers and privacy context are ignored. Progress is reported once, at the end. The
		/// engine saves asynchronously and honours those arguments.
		/// </summary>
		public void SaveURI(nsIURI aURI, object aCacheKey, nsIURI aReferrer, object aPostData, string aExtraHeaders, object aFile, object aPrivacyContext)
		{
			string target = ((Uri)aFile).Value.LocalPath;
			if (listener != null) listener.OnStateChange(null, null, STATE_START, 0);
			int status = 0;
			try
			{
				byte[] data;
				using (var client = new WebClient()) data = client.DownloadData(((Uri)aURI).Value);
				File.WriteAllBytes(target, data);
				if (listener != null) listener.OnProgressChange(null, null, data.Length, data.Length, data.Length, data.Length);
			}
			catch (Exception ex)
			{
				Console.Error.WriteLine(ex);
				status = unchecked((int)0x80004005);
			}
			if (listener != null) listener.OnStateChange(null, null, STATE_STOP, status);
		}
	}

	/// <summary>One download, kept by the download manager and listed on the downloads page.</summary>
	public interface nsIDownload : nsIWebProgressListener { }

	class Download : nsIDownload
	{
		public string Source, Target, DisplayName, State = "Queued";
		public long Bytes;

		public void OnStateChange(nsIWebProgress aWebProgress, nsIRequest aRequest, uint aStateFlags, int aStatus)
		{
			State = (aStateFlags & 16) == 0 ? "Downloading" : aStatus == 0 ? "Finished" : "Failed";
		}
		public void OnProgressChange(nsIWebProgress aWebProgress, nsIRequest aRequest, int aCurSelfProgress, int aMaxSelfProgress, int aCurTotalProgress, int aMaxTotalProgress) { Bytes = aCurTotalProgress; }
		public void OnLocationChange(nsIWebProgress aWebProgress, nsIRequest aRequest, nsIURI aLocation, uint aFlags) { }
		public void OnStatusChange(nsIWebProgress aWebProgress, nsIRequest aRequest, int aStatus, string aMessage) { }
		public void OnSecurityChange(nsIWebProgress aWebProgress, nsIRequest aRequest, uint aState) { }
	}

	public interface nsIDownloadManager
	{
		nsIDownload AddDownload(short aDownloadType, nsIURI aSource, nsIURI aTarget, nsAString aDisplayName, object aMIMEInfo, long aStartTime, nsILocalFile aTempFile, object aCancelable, bool aIsPrivate);
	}

	class DownloadManager : nsIDownloadManager
	{
		internal static readonly List<Download> Downloads = new List<Download>();

		public nsIDownload AddDownload(short aDownloadType, nsIURI aSource, nsIURI aTarget, nsAString aDisplayName, object aMIMEInfo, long aStartTime, nsILocalFile aTempFile, object aCancelable, bool aIsPrivate)
		{
			var download = new Download { Source = ((Uri)aSource).Value.AbsoluteUri, Target = ((Uri)aTarget).Value.LocalPath, DisplayName = aDisplayName.Value };
			Downloads.Add(download);
			return download;
		}

		/// <summary>The downloads page: one row a download.</summary>
		internal static string Page()
		{
			var html = new System.Text.StringBuilder("<html><head><title>Downloads</title></head><body><table>");
			foreach (var d in Downloads)
				html.AppendFormat("<tr><td>{0}</td><td>{1}</td><td>{2}</td><td>{3} bytes</td><td>{4}</td></tr>",
					WebUtility.HtmlEncode(d.DisplayName), WebUtility.HtmlEncode(d.Source), WebUtility.HtmlEncode(d.Target), d.Bytes, d.State);
			return html.Append("</table></body></html>").ToString();
		}
	}

	/// <summary>Saved logins. The engine saves them as forms are sent; nothing here saves one.</summary>
	public interface nsILoginManager
	{
		void AddLogin(string aHostname, string aUsername, string aPassword);
		void RemoveAllLogins();
		uint CountLogins(string aHostname, string aActionURL, string aHttpRealm);
	}

	class LoginManager : nsILoginManager
	{
		internal static readonly List<string[]> Logins = new List<string[]>();

		public void AddLogin(string aHostname, string aUsername, string aPassword) { Logins.Add(new[] { aHostname, aUsername, aPassword }); }

		public void RemoveAllLogins() { Logins.Clear(); }

		public uint CountLogins(string aHostname, string aActionURL, string aHttpRealm)
		{
			// Here aActionURL and aHttpRealm are ignored, and logins live only in this static
			// list. The engine's login manager also filters by those two arguments, where an empty
			// string matches any value.
			return (uint)Logins.FindAll(l => aHostname == "" || l[0] == aHostname).Count;
		}
	}

	public class LauncherDialogEvent : EventArgs
	{
		public LauncherDialogEvent(string url, string filename, string mime) { Url = url; Filename = filename; Mime = mime; }
		public string Url { get; private set; }
		public string Filename { get; private set; }
		public string Mime { get; private set; }
	}

	/// <summary>Raised when a response is not a page but a file to save.</summary>
	public static class LauncherDialog
	{
		public static event EventHandler<LauncherDialogEvent> Download;

		internal static void Raise(object sender, LauncherDialogEvent e)
		{
			var handler = Download;
			if (handler != null) GeckoWebBrowser.Invoke(handler, sender, e);
		}
	}
}
