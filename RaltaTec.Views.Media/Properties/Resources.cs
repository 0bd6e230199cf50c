using System.Drawing;
using System.Resources;

namespace RaltaTec.Views.Media.Properties
{
	/// <summary>
	/// The images of Resources.resx: the player's panels and track bar backgrounds, and the button
	/// images that SkinButton looks up by name.
	/// </summary>
	internal static class Resources
	{
		private static ResourceManager resourceManager;

		internal static ResourceManager ResourceManager
		{
			get { return resourceManager ?? (resourceManager = new ResourceManager("RaltaTec.Views.Media.Properties.Resources", typeof(Resources).Assembly)); }
		}

		internal static Bitmap movie_track_back
		{
			get { return (Bitmap)ResourceManager.GetObject("movie_track_back"); }
		}

		internal static Bitmap sound_track_back
		{
			get { return (Bitmap)ResourceManager.GetObject("sound_track_back"); }
		}

		internal static Bitmap PANEL_Left
		{
			get { return (Bitmap)ResourceManager.GetObject("PANEL_Left"); }
		}

		internal static Bitmap PANEL_Center
		{
			get { return (Bitmap)ResourceManager.GetObject("PANEL_Center"); }
		}

		internal static Bitmap PANEL_Right
		{
			get { return (Bitmap)ResourceManager.GetObject("PANEL_Right"); }
		}

		internal static Bitmap PANEL_Fill
		{
			get { return (Bitmap)ResourceManager.GetObject("PANEL_Fill"); }
		}
	}
}
