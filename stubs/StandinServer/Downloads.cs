// Stand-in for the update and plug-in download servers. The update answer ("version|address") is
// the server's UpdateAnswer, taken from the setting of that name; the update file and the plug-in
// archives are the files in the folders updates/ and plugins/ beside this program, made at build
// time (the set-up stand-in and one <Name>.7z packed by p7zip from each folder PluginFolders/<Name>).
using System;
using System.IO;
using System.Net;

namespace StandinServer {
	public static class Downloads {
		public const string UpdateAnswerPath = "/update";
		public const string UpdatesPrefix = "/updates/";
		public const string PluginsPrefix = "/plugins/";

		/// <summary>
		/// Sends the file of the requested name from the folder beside this program, or 404.
		/// </summary>
		public static void HandleFile(HttpListenerContext context, string folder) {
			string name = Path.GetFileName(context.Request.Url.AbsolutePath);
			string path = Path.Combine(Path.GetDirectoryName(typeof(Downloads).Assembly.Location), folder, name);
			if (name.Length == 0 || !File.Exists(path)) {
				Server.Reply(context, 404, "text/plain", "Not found: " + context.Request.Url.AbsolutePath);
				return;
			}
			HttpListenerResponse response = context.Response;
			response.ContentType = "application/octet-stream";
			using (FileStream file = File.OpenRead(path)) {
				response.ContentLength64 = file.Length;
				file.CopyTo(response.OutputStream);
			}
			response.Close();
		}
	}
}
