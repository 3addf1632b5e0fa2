// Stand-in for the Gecko control library and its engine (XULRunner): the page's DOM, handed on to
// HtmlAgilityPack, with only the members that EvsaVex calls.
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using HtmlAgilityPack;

namespace Gecko
{
	public class GeckoNode
	{
		internal readonly HtmlNode Node;
		internal GeckoNode(HtmlNode node) { Node = node; }

		internal static GeckoNode Wrap(HtmlNode node)
		{
			if (node == null) return null;
			return node.NodeType == HtmlNodeType.Element ? new GeckoHtmlElement(node) : new GeckoNode(node);
		}

		public string TextContent
		{
			get { return HtmlEntity.DeEntitize(Node.InnerText); }
			set
			{
				Node.RemoveAllChildren();
				Node.AppendChild(Node.OwnerDocument.CreateTextNode(WebUtility.HtmlEncode(value)));
			}
		}

		public GeckoNode ParentNode { get { return Wrap(Node.ParentNode); } }
		public GeckoNode NextSibling { get { return Wrap(Node.NextSibling); } }

		public GeckoNode AppendChild(GeckoNode child) { Node.AppendChild(child.Node); return child; }

		public GeckoNode ReplaceChild(GeckoNode newChild, GeckoNode oldChild)
		{
			Node.ReplaceChild(newChild.Node, oldChild.Node);
			return oldChild;
		}

		public override bool Equals(object obj) { var n = obj as GeckoNode; return n != null && n.Node == Node; }
		public override int GetHashCode() { return Node.GetHashCode(); }
	}

	public class GeckoElement : GeckoNode
	{
		internal GeckoElement(HtmlNode node) : base(node) { }

		public string TagName { get { return Node.Name.ToUpperInvariant(); } }
		public string GetAttribute(string name) { return Node.GetAttributeValue(name, ""); }
		public void SetAttribute(string name, string value) { Node.SetAttributeValue(name, value); }

		public GeckoHtmlElementCollection GetElementsByTagName(string tagName)
		{
			return new GeckoHtmlElementCollection(Node.Descendants(tagName.ToLowerInvariant()));
		}
	}

	public class GeckoHtmlElement : GeckoElement
	{
		internal GeckoHtmlElement(HtmlNode node) : base(node) { }

		public string InnerHtml
		{
			get { return Node.InnerHtml; }
			set { Node.InnerHtml = value; }
		}
	}

	/// <summary>Live, as the engine's collections are: each read looks at the tree as it is now.</summary>
	public class GeckoHtmlElementCollection : IEnumerable<GeckoHtmlElement>
	{
		readonly IEnumerable<HtmlNode> nodes;
		internal GeckoHtmlElementCollection(IEnumerable<HtmlNode> nodes) { this.nodes = nodes; }

		public GeckoHtmlElement this[int index] { get { return new GeckoHtmlElement(nodes.ElementAt(index)); } }
		public int Length { get { return nodes.Count(); } }
		public IEnumerator<GeckoHtmlElement> GetEnumerator() { for (int i = 0; i < Length; i++) yield return this[i]; }
		IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
	}

	public class GeckoDomDocument
	{
		internal readonly HtmlDocument Html;
		internal readonly string Address;
		internal GeckoHtmlElement Active, Pointed;

		internal GeckoDomDocument(string html, string address, string contentType)
		{
			Html = new HtmlDocument();
			Html.LoadHtml(html);
			// As the engine's parser does, what follows </html> (comments aside) goes into <body>.
			var root = Html.DocumentNode.Element("html");
			if (root != null)
			{
				var body = root.Element("body") ?? root.AppendChild(Html.CreateElement("body"));
				for (HtmlNode after = root.NextSibling, next; after != null; after = next)
				{
					next = after.NextSibling;
					if (after.NodeType == HtmlNodeType.Comment) continue;
					after.Remove();
					body.AppendChild(after);
				}
			}
			Address = address;
			ContentType = contentType;
		}

		public string ContentType { get; private set; }

		public string Title
		{
			// Only the ends are trimmed here; the DOM's document.title also collapses each run of
			// whitespace inside the title to a single space.
			get { var t = Html.DocumentNode.Descendants("title").FirstOrDefault(); return t == null ? "" : HtmlEntity.DeEntitize(t.InnerText).Trim(); }
		}

		public GeckoHtmlElement DocumentElement
		{
			get { var n = Html.DocumentNode.Descendants("html").FirstOrDefault(); return n == null ? null : new GeckoHtmlElement(n); }
		}

		public GeckoHtmlElement Body
		{
			// A document with no body element gives the document node itself here, where the DOM's
			// document.body gives null.
			get { var n = Html.DocumentNode.Descendants("body").FirstOrDefault() ?? Html.DocumentNode; return new GeckoHtmlElement(n); }
		}

		/// <summary>The element clicked last, else the body.</summary>
		public GeckoHtmlElement ActiveElement { get { return Active ?? Body; } }

		public GeckoHtmlElement CreateElement(string tagName) { return new GeckoHtmlElement(Html.CreateElement(tagName)); }

		public GeckoHtmlElementCollection GetElementsByTagName(string tagName)
		{
			return new GeckoHtmlElementCollection(Html.DocumentNode.Descendants(tagName.ToLowerInvariant()));
		}
	}

	public class GeckoDocument : GeckoDomDocument
	{
		internal GeckoDocument(string html, string address, string contentType) : base(html, address, contentType) { }

		public System.Uri Url { get { return GeckoWebBrowser.ToUri(Address); } }
		public string Uri { get { return Address; } }
		public string Domain { get { return Url.Host; } }

		/// <summary>With no layout there is no hit test: the element under the pointer is the one
		/// the host last pointed at (GeckoWebBrowser.PointAt), else the body.</summary>
		public GeckoHtmlElement ElementFromPoint(int x, int y) { return Pointed ?? Body; }
	}
}
