using System.IO;
using RaltaTec.Common.Properties;

namespace RaltaTec.Common {
	/// <summary>
	/// Values shared by the main program and the viewers.
	/// </summary>
	public static class Globals {

		/// <summary>
		/// The program's own folder under the system temp folder, created when missing. Viewers and
		/// the plug-in installer put their working files there.
		/// </summary>
		public static string GetFvpTempPath() {
			string path = Path.Combine(Path.GetTempPath(), "RaltaTec");
			Directory.CreateDirectory(path);
			return path;
		}

		/// <summary>
		/// The audio visualization the media viewer uses: "Scope", "Spectrum" or "Spectrometer".
		/// Setting it saves it for later runs.
		/// </summary>
		public static string AudioVisualizationName {
			get { return Settings.Default.AudioVisualizationName; }
			set {
				Settings.Default.AudioVisualizationName = value;
				Settings.Default.Save();
			}
		}
	}
}
