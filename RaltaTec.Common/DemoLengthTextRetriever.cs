using System.IO;

namespace RaltaTec.Common {
	/// <summary>
	/// The part of a text file a demo user may see.
	/// </summary>
	public static class DemoLengthTextRetriever {

		/// <summary>Number of characters shown in demo mode.</summary>
		public const int DemoLength = 200;

		/// <summary>
		/// The first 200 characters of the file's text, or all of it when it is shorter. The
		/// encoding is taken from a byte order mark, else UTF-8.
		/// </summary>
		public static string GetPartialText(string filePath) {
			using (StreamReader reader = new StreamReader(filePath, true)) {
				char[] buffer = new char[DemoLength];
				int length = 0;
				int read;
				while (length < DemoLength && (read = reader.Read(buffer, length, DemoLength - length)) > 0) {
					length += read;
				}
				return new string(buffer, 0, length);
			}
		}
	}
}
