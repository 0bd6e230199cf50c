// Stand-in for the servers RaltaTec talks to: an HTTP listener on 127.0.0.1 that hands each
// request to the handler registered for the longest matching path prefix.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Net;
using System.Text;
using System.Threading;

namespace StandinServer {
	public sealed class Server : IDisposable {
		private readonly HttpListener listener = new HttpListener();
		private readonly Dictionary<string, Action<HttpListenerContext>> handlers =
			new Dictionary<string, Action<HttpListenerContext>>(StringComparer.OrdinalIgnoreCase);
		private readonly Thread thread;
		private int requestsHandled;

		/// <summary>
		/// Starts listening at once: requests are answered as soon as the constructor returns.
		/// </summary>
		public Server(int port) {
			handlers[LicenceService.PathPrefix] = LicenceService.Handle;
			handlers[FacebookService.PathPrefix] = FacebookService.Handle;
			handlers[Downloads.UpdateAnswerPath] = context => Reply(context, 200, "text/plain", UpdateAnswer);
			handlers[Downloads.UpdatesPrefix] = context => Downloads.HandleFile(context, "updates");
			handlers[Downloads.PluginsPrefix] = context => Downloads.HandleFile(context, "plugins");

			listener.Prefixes.Add(string.Format("http://127.0.0.1:{0}/", port));
			listener.Start();
			thread = new Thread(Run) { IsBackground = true, Name = "StandinServer" };
			thread.Start();
		}

		/// <summary>
		/// The update server's answer, "version|address of the update file".
		/// </summary>
		public string UpdateAnswer { get; set; } = ConfigurationManager.AppSettings["UpdateAnswer"];

		/// <summary>
		/// How many requests have been handed to a registered handler so far.
		/// </summary>
		public int RequestsHandled {
			get { return requestsHandled; }
		}

		private void Run() {
			while (true) {
				HttpListenerContext context;
				try {
					context = listener.GetContext();
				} catch (HttpListenerException) {
					return;
				} catch (ObjectDisposedException) {
					return;
				} catch (InvalidOperationException) {
					return;
				}
				try {
					Dispatch(context);
				} catch (Exception ex) {
					Console.Error.WriteLine(ex);
					try {
						Reply(context, 500, "text/plain", ex.Message);
					} catch (Exception) {
						// The client went away; nothing left to answer.
					}
				}
			}
		}

		private void Dispatch(HttpListenerContext context) {
			string path = context.Request.Url.AbsolutePath;
			string match = null;
			foreach (string prefix in handlers.Keys) {
				if (path.StartsWith(prefix, StringComparison.OrdinalIgnoreCase) &&
					(match == null || prefix.Length > match.Length)) {
					match = prefix;
				}
			}
			if (match == null) {
				Reply(context, 404, "text/plain", "Not found: " + path);
				return;
			}
			Interlocked.Increment(ref requestsHandled);
			handlers[match](context);
		}

		/// <summary>
		/// Sends a whole text answer in UTF-8 and closes the response.
		/// </summary>
		public static void Reply(HttpListenerContext context, int status, string contentType, string text) {
			byte[] body = Encoding.UTF8.GetBytes(text);
			HttpListenerResponse response = context.Response;
			response.StatusCode = status;
			response.ContentType = contentType + "; charset=utf-8";
			response.ContentLength64 = body.Length;
			response.OutputStream.Write(body, 0, body.Length);
			response.Close();
		}

		public void Dispose() {
			listener.Close();
			thread.Join(5000);
		}
	}
}
