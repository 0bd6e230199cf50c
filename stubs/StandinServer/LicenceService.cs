// Stand-in for the licence server's SOAP service (QlmService.asmx). Every request gets a SOAP 1.1
// reply of the operation it names, and every reply refuses: no key is ever valid or activated.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Security;
using System.Xml;

namespace StandinServer {
	public static class LicenceService {
		public const string PathPrefix = "/qlm/QlmService.asmx";

		private const string SoapNamespace = "http://schemas.xmlsoap.org/soap/envelope/";

		/// <summary>
		/// The body members of the replies that carry an answer; any other operation gets its
		/// reply element with nothing in it, which grants nothing either.
		/// </summary>
		private static readonly Dictionary<string, string> Refusals = new Dictionary<string, string> {
			{ "IsLicenseKeyValid", "<response>false</response>" },
		};

		public static void Handle(HttpListenerContext context) {
			if (context.Request.HttpMethod != "POST") {
				Server.Reply(context, 405, "text/plain", "Only SOAP requests are answered here.");
				return;
			}
			XmlElement operation;
			try {
				operation = ReadOperation(context.Request);
			} catch (XmlException ex) {
				Server.Reply(context, 500, "text/xml", Fault("soap:Client", ex.Message));
				return;
			}
			if (operation == null) {
				Server.Reply(context, 500, "text/xml", Fault("soap:Client", "The request holds no SOAP body."));
				return;
			}
			string members;
			Refusals.TryGetValue(operation.LocalName, out members);
			Server.Reply(context, 200, "text/xml", Envelope(string.Format("<{0}Response xmlns=\"{1}\">{2}</{0}Response>",
				operation.LocalName, SecurityElement.Escape(operation.NamespaceURI), members)));
		}

		/// <summary>
		/// The first element inside the SOAP body, the operation's wrapper; null when there is none.
		/// </summary>
		private static XmlElement ReadOperation(HttpListenerRequest request) {
			XmlDocument document = new XmlDocument();
			using (StreamReader reader = new StreamReader(request.InputStream, request.ContentEncoding)) {
				document.Load(reader);
			}
			XmlNamespaceManager names = new XmlNamespaceManager(document.NameTable);
			names.AddNamespace("soap", SoapNamespace);
			XmlNode body = document.SelectSingleNode("/soap:Envelope/soap:Body", names);
			if (body == null) {
				return null;
			}
			foreach (XmlNode child in body.ChildNodes) {
				XmlElement element = child as XmlElement;
				if (element != null) {
					return element;
				}
			}
			return null;
		}

		private static string Envelope(string body) {
			return "<?xml version=\"1.0\" encoding=\"utf-8\"?>" +
				"<soap:Envelope xmlns:soap=\"" + SoapNamespace + "\"><soap:Body>" + body + "</soap:Body></soap:Envelope>";
		}

		private static string Fault(string code, string text) {
			return Envelope("<soap:Fault><faultcode>" + code + "</faultcode><faultstring>" +
				SecurityElement.Escape(text) + "</faultstring></soap:Fault>");
		}
	}
}
