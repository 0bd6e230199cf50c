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

		/// <summary>
		/// Mono writes a setting still at its default value as empty; setting each to its value first keeps it.
		/// </summary>
		public override void Save() {
			foreach (SettingsProperty property in Properties) {
				this[property.Name] = this[property.Name];
			}
			base.Save();
		}

		/// <summary>The visualization the media viewer shows for audio files.</summary>
		[UserScopedSetting]
		[DefaultSettingValue("Scope")]
		public string AudioVisualizationName {
			get { return (string)this["AudioVisualizationName"]; }
			set { this["AudioVisualizationName"] = value; }
		}

		/// <summary>Where FacebookUploader signs in; the stand-in server answers here.</summary>
		[UserScopedSetting]
		[DefaultSettingValue("http://127.0.0.1:8731/facebook/signin")]
		public string FacebookSignInAddress {
			get { return (string)this["FacebookSignInAddress"]; }
			set { this["FacebookSignInAddress"] = value; }
		}

		/// <summary>Where FacebookUploader sends each file.</summary>
		[UserScopedSetting]
		[DefaultSettingValue("http://127.0.0.1:8731/facebook/upload")]
		public string FacebookUploadAddress {
			get { return (string)this["FacebookUploadAddress"]; }
			set { this["FacebookUploadAddress"] = value; }
		}
	}
}
