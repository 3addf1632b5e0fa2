// Stand-in for the Gecko control library and its engine (XULRunner), which no package registry
// serves. The control renders no page (a plain background); it loads pages synchronously, keeps
// their DOM and session history, and raises the engine's events, with only the members that
// EvsaVex calls.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Net;
using System.Windows.Forms;

namespace Gecko
{
	public enum GeckoSecurityState { Insecure, Broken, Secure }
	public enum GeckoMouseButton { Left, Middle, Right }

	public class DomEventArgs : EventArgs { }

	public class DomMouseEventArgs : DomEventArgs
	{
		public DomMouseEventArgs(GeckoMouseButton button) { Button = button; }
		public GeckoMouseButton Button { get; private set; }
	}

	public class DomKeyEventArgs : DomEventArgs
	{
		public DomKeyEventArgs(KeyEventArgs e) { AltKey = e.Alt; CtrlKey = e.Control; ShiftKey = e.Shift; }
		public bool AltKey { get; private set; }
		public bool CtrlKey { get; private set; }
		public bool ShiftKey { get; private set; }
	}

	public class GeckoProgressEventArgs : EventArgs
	{
		public GeckoProgressEventArgs(long current, long maximum) { CurrentProgress = current; MaximumProgress = maximum; }
		public long CurrentProgress { get; private set; }
		public long MaximumProgress { get; private set; }
	}

	public class GeckoNavigatingEventArgs : CancelEventArgs
	{
		public GeckoNavigatingEventArgs(string uri) { Uri = uri; }
		public string Uri { get; private set; }
	}

	public class GeckoNavigatedEventArgs : EventArgs
	{
		public GeckoNavigatedEventArgs(string uri) { Uri = uri; }
		public string Uri { get; private set; }
	}

	public class GeckoCreateWindowEventArgs : CancelEventArgs { }

	public class GeckoCreateWindow2EventArgs : CancelEventArgs
	{
		public GeckoCreateWindow2EventArgs(string uri) { Uri = uri; }
		public string Uri { get; private set; }
	}

	public interface nsIMarkupDocumentViewer
	{
		void SetFullZoomAttribute(float aFullZoom);
		float GetFullZoomAttribute();
	}

	public class GeckoWindow
	{
		readonly GeckoWebBrowser browser;
		internal GeckoWindow(GeckoWebBrowser browser) { this.browser = browser; DomWindow = new GeckoDomWindow(browser); }

		public float TextZoom { get; set; } = 1;
		public GeckoDomWindow DomWindow { get; private set; }

		/// <summary>Asks the registered print-prompt service for a printer. The printer itself is a
		/// device: the chosen name stays on the print settings.</summary>
		public void Print()
		{
			var prompt = Xpcom.GetService<nsIPrintingPromptService>("@mozilla.org/embedcomp/printingprompt-service;1");
			prompt.ShowPrintDialog(DomWindow, null, browser.PrintSettings);
		}
	}

	public class GeckoDomWindow : nsIDOMWindow
	{
		readonly GeckoWebBrowser browser;
		internal GeckoDomWindow(GeckoWebBrowser browser) { this.browser = browser; }

		/// <summary>Finds the text in the page and selects it; with showDialog the user types it.</summary>
		public bool Find(nsAString str, bool caseSensitive, bool backwards, bool wrapAround, bool wholeWord, bool searchInFrames, bool showDialog)
		{
			// Here wrapAround, wholeWord and searchInFrames are ignored, and each call finds the
			// first match in the body text (the last when backwards). The engine's find goes on
			// from the current selection instead.
			string text = str.Value;
			if (showDialog)
			{
				using (var dialog = new Form { Text = "Find", Width = 320, Height = 100, StartPosition = FormStartPosition.CenterParent })
				{
					var box = new TextBox { Text = text, Dock = DockStyle.Top };
					var ok = new Button { Text = "Find", DialogResult = DialogResult.OK, Dock = DockStyle.Bottom };
					dialog.Controls.Add(box);
					dialog.Controls.Add(ok);
					dialog.AcceptButton = ok;
					if (dialog.ShowDialog() != DialogResult.OK) return false;
					text = box.Text;
				}
			}
			string page = browser.Document.Body.TextContent;
			var comparison = caseSensitive ? StringComparison.Ordinal : StringComparison.OrdinalIgnoreCase;
			int at = text == "" ? -1 : backwards ? page.LastIndexOf(text, comparison) : page.IndexOf(text, comparison);
			if (at < 0) return false;
			browser.Select(page.Substring(at, text.Length), null);
			return true;
		}
	}

	public class GeckoWebBrowser : Control, nsIMarkupDocumentViewer
	{
		class Entry { public string Url, Html; }

		readonly List<Entry> history = new List<Entry>();
		int index = -1, generation;
		GeckoDocument document = new GeckoDocument("", "about:blank", "text/html");
		string selection = "";
		GeckoHtmlElement selectionOwner;
		float fullZoom = 1;
		internal readonly nsIPrintSettings PrintSettings = new PrintSettings();

		public GeckoWebBrowser()
		{
			BackColor = Color.White;
			Window = new GeckoWindow(this);
		}

		public event EventHandler<GeckoNavigatingEventArgs> Navigating;
		public event EventHandler<GeckoProgressEventArgs> ProgressChanged;
		public event EventHandler<GeckoNavigatedEventArgs> Navigated;
		public event EventHandler<DomEventArgs> DOMContentLoaded;
		public event EventHandler<DomEventArgs> DocumentCompleted;
		public event EventHandler<DomEventArgs> Load;
		public event EventHandler<GeckoCreateWindow2EventArgs> CreateWindow2;
		public event EventHandler<DomMouseEventArgs> DomMouseDown;
		public event EventHandler<DomMouseEventArgs> DomClick;
		public event EventHandler<DomMouseEventArgs> DomContextMenu;
		public event EventHandler<DomKeyEventArgs> DomKeyDown;

		public bool NoDefaultContextMenu { get; set; }
		public bool IsBusy { get; private set; }
		public string StatusText { get; private set; } = "";
		public GeckoWindow Window { get; private set; }
		/// <summary>
		/// Always zero here, because there is no script engine; the control library gives the
		/// page's script context.
		/// </summary>
		public IntPtr JSContext { get { return IntPtr.Zero; } }
		public GeckoDocument Document { get { return document; } }
		public GeckoDomDocument DomDocument { get { return document; } }
		public System.Uri Url { get { return document.Url; } }
		public string DocumentTitle { get { return document.Title; } }
		public bool CanGoBack { get { return index > 0; } }
		public bool CanGoForward { get { return index < history.Count - 1; } }

		public GeckoSecurityState SecurityState
		{
			// Judged by the address's scheme alone here, so Broken is never returned and no
			// certificate is checked, unlike the engine, which reports the connection's actual
			// security state.
			get { return document.Address.StartsWith("https:", StringComparison.OrdinalIgnoreCase) ? GeckoSecurityState.Secure : GeckoSecurityState.Insecure; }
		}

		internal static System.Uri ToUri(string address)
		{
			System.Uri uri;
			return System.Uri.TryCreate(address, UriKind.Absolute, out uri) ? uri : new System.Uri("about:blank");
		}

		/// <summary>Calls each handler of an engine event; what a handler throws goes to stderr.</summary>
		internal static void Invoke(Delegate handler, object sender, EventArgs e)
		{
			if (handler == null) return;
			foreach (var h in handler.GetInvocationList())
			{
				try { h.DynamicInvoke(sender, e); }
				catch (System.Reflection.TargetInvocationException ex) { Console.Error.WriteLine(ex.InnerException); }
			}
		}

		public void Navigate(string url)
		{
			// A javascript: address does nothing here; the engine would run the script in the
			// current page.
			if (string.IsNullOrEmpty(url) || url.StartsWith("javascript:", StringComparison.OrdinalIgnoreCase)) return;
			Open(new Entry { Url = url }, true);
		}

		public void LoadHtml(string html, string url)
		{
			Open(new Entry { Url = url, Html = html }, true);
		}

		public void Reload() { if (index >= 0) Open(history[index], false); }

		public void Stop()
		{
			generation++;
			IsBusy = false;
		}

		public void GoBack() { if (CanGoBack) Open(history[--index], false); }
		public void GoForward() { if (CanGoForward) Open(history[++index], false); }

		void Open(Entry entry, bool addToHistory)
		{
			int load = ++generation;
			Func<bool> stopped = () => load != generation;
			IsBusy = true;
			StatusText = "Loading " + entry.Url;
			var navigating = new GeckoNavigatingEventArgs(entry.Url);
			Invoke(Navigating, this, navigating);
			if (navigating.Cancel || stopped()) return;

			string address = entry.Url, html, type = "text/html";
			if (entry.Html != null) html = entry.Html;
			else
			{
				try
				{
					byte[] data;
					bool attachment;
					Fetch(ref address, out data, out type, out attachment);
					html = Page(address, data, type, attachment);
					if (html == null)
					{
						IsBusy = false;
						StatusText = "Done";
						LauncherDialog.Raise(this, new LauncherDialogEvent(address, FileName(address), type));
						return;
					}
				}
				catch (Exception ex)
				{
					type = "text/html";
					html = "<html><head><title>Problem loading page</title></head><body><h1>Problem loading page</h1><p>The page at "
						+ WebUtility.HtmlEncode(entry.Url) + " could not be loaded.</p><p>" + WebUtility.HtmlEncode(ex.Message) + "</p></body></html>";
				}
			}

			document = new GeckoDocument(html, address, type);
			selection = "";
			selectionOwner = null;
			if (addToHistory)
			{
				history.RemoveRange(index + 1, history.Count - index - 1);
				history.Add(entry);
				index = history.Count - 1;
			}
			// Progress is reported once, already complete, and counted in characters of the page
			// text; the engine reports it repeatedly as the response arrives.
			Invoke(ProgressChanged, this, new GeckoProgressEventArgs(html.Length, html.Length));
			if (stopped()) return;
			Invoke(Navigated, this, new GeckoNavigatedEventArgs(address));
			if (stopped()) return;
			Invoke(DOMContentLoaded, this, new DomEventArgs());
			if (stopped()) return;
			IsBusy = false;
			StatusText = "Done";
			Invoke(DocumentCompleted, this, new DomEventArgs());
			if (stopped()) return;
			Invoke(Load, this, new DomEventArgs());
		}

		static string FileName(string address)
		{
			string name = Path.GetFileName(ToUri(address).LocalPath);
			return name == "" ? "download" : name;
		}

		/// <summary>Reads what an address points at: a file, an http(s) response, the downloads page,
		/// a page's source. An address with no scheme, or a host and port alone, is taken as http.</summary>
		static void Fetch(ref string address, out byte[] data, out string type, out bool attachment)
		{
			attachment = false;
			type = "text/html";
			if (address == "about:blank") { data = new byte[0]; return; }
			if (address == "chrome://mozapps/content/downloads/downloads.xul")
			{
				data = System.Text.Encoding.UTF8.GetBytes(DownloadManager.Page());
				return;
			}
			if (address.StartsWith("view-source:"))
			{
				string source = address.Substring("view-source:".Length);
				Fetch(ref source, out data, out type, out attachment);
				type = "text/plain";
				return;
			}
			if (Path.IsPathRooted(address) && !address.Contains("://")) address = new System.Uri(address).AbsoluteUri;
			else if (!address.Contains(":") || System.Text.RegularExpressions.Regex.IsMatch(address, @"^[\w.-]+:\d+([/?#]|$)")) address = "http://" + address;
			var uri = new System.Uri(address);
			if (uri.IsFile)
			{
				data = File.ReadAllBytes(uri.LocalPath);
				string ext = Path.GetExtension(uri.LocalPath).ToLowerInvariant();
				type = ext == ".html" || ext == ".htm" || ext == ".xhtml" ? "text/html"
					: ext == ".txt" ? "text/plain"
					: ext == ".png" || ext == ".gif" || ext == ".bmp" ? "image/" + ext.Substring(1)
					: ext == ".jpg" || ext == ".jpeg" ? "image/jpeg"
					: "application/octet-stream";
				return;
			}
			if (uri.Scheme != "http" && uri.Scheme != "https") throw new NotSupportedException("Unknown protocol: " + uri.Scheme);
			var request = (HttpWebRequest)WebRequest.Create(uri);
			// With no override preference set this is null, so no User-Agent header is sent at
			// all; the engine sends its own default user agent.
			request.UserAgent = GeckoPreferences.User["general.useragent.override"] as string;
			HttpWebResponse response;
			try { response = (HttpWebResponse)request.GetResponse(); }
			catch (WebException ex) when (ex.Response != null) { response = (HttpWebResponse)ex.Response; }
			using (response)
			using (var body = new MemoryStream())
			{
				response.GetResponseStream().CopyTo(body);
				data = body.ToArray();
				type = (response.ContentType ?? "").Split(';')[0].Trim().ToLowerInvariant();
				attachment = (response.Headers["Content-Disposition"] ?? "").Trim().StartsWith("attachment", StringComparison.OrdinalIgnoreCase);
				address = response.ResponseUri.AbsoluteUri;
			}
		}

		/// <summary>The page shown for a response, or null when it is not a page but a file to save.</summary>
		static string Page(string address, byte[] data, string type, bool attachment)
		{
			if (attachment) return null;
			// Every response is decoded as UTF-8 here, whatever charset the Content-Type header or
			// the page declares; the engine decodes by the declared charset.
			string text = System.Text.Encoding.UTF8.GetString(data);
			if (type == "text/html" || type == "application/xhtml+xml") return text;
			if (type == "text/plain" || type == "")
				return "<html><head><title>" + WebUtility.HtmlEncode(address) + "</title></head><body><pre>" + WebUtility.HtmlEncode(text) + "</pre></body></html>";
			if (type.StartsWith("image/"))
				return "<html><head><title>" + WebUtility.HtmlEncode(FileName(address)) + "</title></head><body><img src=\"" + WebUtility.HtmlEncode(address) + "\"></body></html>";
			return null;
		}

		public void ViewSource() { Navigate("view-source:" + document.Address); }

		public void SaveDocument(string filename) { File.WriteAllText(filename, document.Html.DocumentNode.OuterHtml); }

		public nsIMarkupDocumentViewer GetMarkupDocumentViewer() { return this; }
		void nsIMarkupDocumentViewer.SetFullZoomAttribute(float aFullZoom) { fullZoom = aFullZoom; }
		float nsIMarkupDocumentViewer.GetFullZoomAttribute() { return fullZoom; }

		// Host-side calls that stand for what the user or the page does in a rendered page.

		/// <summary>The user points at an element: it is the element under the pointer until the next call.</summary>
		public void PointAt(GeckoHtmlElement element) { document.Pointed = element; }

		/// <summary>The page asks for a new window.</summary>
		public void RequestNewWindow(string url) { OnCreateWindow2(new GeckoCreateWindow2EventArgs(url)); }

		protected virtual void OnCreateWindow2(GeckoCreateWindow2EventArgs e) { Invoke(CreateWindow2, this, e); }

		static GeckoMouseButton ToGecko(MouseButtons button)
		{
			return button == MouseButtons.Middle ? GeckoMouseButton.Middle : button == MouseButtons.Right ? GeckoMouseButton.Right : GeckoMouseButton.Left;
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			document.Active = document.ElementFromPoint(e.X, e.Y);
			Invoke(DomMouseDown, this, new DomMouseEventArgs(ToGecko(e.Button)));
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			base.OnMouseUp(e);
			Invoke(e.Button == MouseButtons.Right ? DomContextMenu : DomClick, this, new DomMouseEventArgs(ToGecko(e.Button)));
		}

		/// <summary>The engine's page is a window of its own: the parent form's key preview never sees
		/// its keys, only DomKeyDown does.</summary>
		protected override bool ProcessKeyMessage(ref Message m) { return ProcessKeyEventArgs(ref m); }

		protected override void OnKeyDown(KeyEventArgs e)
		{
			base.OnKeyDown(e);
			Invoke(DomKeyDown, this, new DomKeyEventArgs(e));
		}

		public void RemoveInputFocus() { document.Active = null; }

		// Selection and clipboard.

		internal void Select(string text, GeckoHtmlElement owner) { selection = text; selectionOwner = owner; }

		static bool Editable(GeckoHtmlElement element)
		{
			return element != null && (element.TagName == "INPUT" || element.TagName == "TEXTAREA");
		}

		string Value(GeckoHtmlElement element)
		{
			return element.TagName == "INPUT" ? element.GetAttribute("value") : element.TextContent;
		}

		void SetValue(GeckoHtmlElement element, string value)
		{
			if (element.TagName == "INPUT") element.SetAttribute("value", value); else element.TextContent = value;
		}

		public void SelectAll()
		{
			var active = document.ActiveElement;
			if (Editable(active)) Select(Value(active), active); else Select(document.Body.TextContent.Trim(), null); // the page as shown: no whitespace at its ends
		}

		public void CopySelection() { if (selection != "") Clipboard.SetText(selection); }

		public void CutSelection()
		{
			if (!Editable(selectionOwner) || selection == "") return;
			Clipboard.SetText(selection);
			string value = Value(selectionOwner);
			int at = value.IndexOf(selection, StringComparison.Ordinal);
			if (at >= 0) SetValue(selectionOwner, value.Remove(at, selection.Length));
			selection = "";
		}

		public void Paste()
		{
			var active = document.ActiveElement;
			if (!Editable(active) || !Clipboard.ContainsText()) return;
			string value = Value(active);
			if (selectionOwner != null && selectionOwner.Equals(active) && selection != "")
				value = value.Remove(Math.Max(0, value.IndexOf(selection, StringComparison.Ordinal)), selection.Length);
			SetValue(active, value + Clipboard.GetText());
			selection = "";
		}

		GeckoHtmlElement Pointed(string tag)
		{
			var element = document.ElementFromPoint(0, 0);
			for (var n = element == null ? null : element.Node; n != null; n = n.ParentNode)
				if (n.Name == tag) return new GeckoHtmlElement(n);
			return null;
		}

		string Resolve(string href)
		{
			System.Uri resolved;
			return System.Uri.TryCreate(document.Url, href, out resolved) ? resolved.AbsoluteUri : href;
		}

		public bool CanCopyLinkLocation { get { var a = Pointed("a"); return a != null && a.GetAttribute("href") != ""; } }
		public bool CanCopyImageLocation { get { return Pointed("img") != null; } }
		public bool CanCopyImageContents { get { return Pointed("img") != null; } }

		public void CopyLinkLocation() { if (CanCopyLinkLocation) Clipboard.SetText(Resolve(Pointed("a").GetAttribute("href"))); }
		public void CopyImageLocation() { if (CanCopyImageLocation) Clipboard.SetText(Resolve(Pointed("img").GetAttribute("src"))); }

		public void CopyImageContents()
		{
			if (!CanCopyImageContents) return;
			string address = Resolve(Pointed("img").GetAttribute("src"));
			byte[] data;
			string type;
			bool attachment;
			Fetch(ref address, out data, out type, out attachment);
			using (var stream = new MemoryStream(data)) Clipboard.SetImage(Image.FromStream(stream));
		}
	}
}
