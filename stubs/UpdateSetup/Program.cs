// Stand-in for the set-up program of a RaltaTec update, which the update server serves and the
// program starts after downloading it. It installs nothing: it says where it was started from.
using System;

namespace UpdateSetup {
	public static class Program {
		public static int Main(string[] args) {
			Console.WriteLine("RaltaTec set-up started from {0}; this stand-in installs nothing.", typeof(Program).Assembly.Location);
			return 0;
		}
	}
}
