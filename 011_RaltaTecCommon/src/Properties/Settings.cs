using System.Configuration;

namespace RaltaTec.Common.Properties {
	/// <summary>
	/// User settings of the shared library, kept between runs in the user's configuration file.
	/// </summary>
	internal sealed class Settings : ApplicationSettingsBase {

		private static Settings defaultInstance = (Settings)Synchronized(new Settings());

		public static Settings Default {
			get { return defaultInstance; }
		}

		/// <summary>The visualization the media viewer shows for audio files.</summary>
		[UserScopedSetting]
		[DefaultSettingValue("Scope")]
		public string AudioVisualizationName {
			get { return (string)this["AudioVisualizationName"]; }
			set { this["AudioVisualizationName"] = value; }
		}
	}
}
