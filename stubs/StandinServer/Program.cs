// Stand-in for the servers RaltaTec talks to: the licence server, the update and plug-in download
// servers and the Facebook server (mail goes to aiosmtpd). It answers on 127.0.0.1 only; the licence
// service always refuses.
// Usage: mono StandinServer.exe [port [facebook-upload-folder]]   (port defaults to 8731; runs until
// the process is ended)
using System;
using System.Threading;

namespace StandinServer {
	public static class Program {
		public const int DefaultPort = 8731;

		public static int Main(string[] args) {
			int port = DefaultPort;
			if (args.Length > 0 && !int.TryParse(args[0], out port)) {
				Console.Error.WriteLine("Usage: StandinServer.exe [port]");
				return 2;
			}
			if (args.Length > 1) {
				FacebookService.UploadFolder = args[1];
			}
			using (Server server = new Server(port)) {
				Console.WriteLine("Listening on http://127.0.0.1:{0}/", port);
				// No standard input is assumed; the process runs until it is ended.
				Thread.Sleep(Timeout.Infinite);
			}
			return 0;
		}
	}
}
