// Stand-in for Facebook's sign-in and upload: any user name and password get a token, and an upload
// that carries a token this server gave is stored as a file in UploadFolder.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;

namespace StandinServer {
	public static class FacebookService {
		public const string PathPrefix = "/facebook/";

		/// <summary>Where the received files are stored, under the name each upload gives.</summary>
		public static string UploadFolder = Path.Combine(Path.GetTempPath(), "StandinServer", "facebook");

		private static readonly HashSet<string> Tokens = new HashSet<string>();

		public static void Handle(HttpListenerContext context) {
			HttpListenerRequest request = context.Request;
			if (request.HttpMethod != "POST") {
				Server.Reply(context, 405, "text/plain", "Only POST is answered here.");
			} else if (request.Url.AbsolutePath.EndsWith("/signin", StringComparison.OrdinalIgnoreCase)) {
				SignIn(context);
			} else if (request.Url.AbsolutePath.EndsWith("/upload", StringComparison.OrdinalIgnoreCase)) {
				Upload(context);
			} else {
				Server.Reply(context, 404, "text/plain", "Not found: " + request.Url.AbsolutePath);
			}
		}

		private static void SignIn(HttpListenerContext context) {
			string form;
			using (StreamReader reader = new StreamReader(context.Request.InputStream)) {
				form = reader.ReadToEnd();
			}
			Dictionary<string, string> fields = new Dictionary<string, string>();
			foreach (string pair in form.Split('&')) {
				string[] parts = pair.Split(new[] { '=' }, 2);
				fields[Uri.UnescapeDataString(parts[0])] = parts.Length > 1 ? Uri.UnescapeDataString(parts[1].Replace('+', ' ')) : string.Empty;
			}
			string user, password;
			// Any non-empty user name and password get a new token here, and the token is kept
			// only in memory until the process ends. Facebook checks the credentials.
			if (!fields.TryGetValue("user", out user) || user.Length == 0 || !fields.TryGetValue("password", out password) || password.Length == 0) {
				Server.Reply(context, 403, "text/plain", "A user name and a password are needed.");
				return;
			}
			string token = Guid.NewGuid().ToString("N");
			lock (Tokens) {
				Tokens.Add(token);
			}
			Server.Reply(context, 200, "text/plain", token);
		}

		private static void Upload(HttpListenerContext context) {
			string authorization = context.Request.Headers["Authorization"] ?? string.Empty;
			bool known;
			lock (Tokens) {
				known = authorization.StartsWith("Bearer ") && Tokens.Contains(authorization.Substring(7));
			}
			string name = Path.GetFileName(context.Request.QueryString["name"] ?? string.Empty);
			if (!known) {
				Server.Reply(context, 401, "text/plain", "The token is not valid.");
				return;
			}
			if (name.Length == 0) {
				Server.Reply(context, 400, "text/plain", "The upload names no file.");
				return;
			}
			Directory.CreateDirectory(UploadFolder);
			using (FileStream file = File.Create(Path.Combine(UploadFolder, name))) {
				context.Request.InputStream.CopyTo(file);
			}
			Server.Reply(context, 200, "text/plain", "Stored " + name);
		}
	}
}
