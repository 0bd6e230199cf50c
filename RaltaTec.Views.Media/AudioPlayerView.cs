using System.ComponentModel;
using RaltaTec.Common;

namespace RaltaTec.Views.Media
{
	/// <summary>
	/// The player for audio files: the engine shows the visualization chosen in the settings in
	/// place of a picture.
	/// </summary>
	[SupportedExtensions(new[]
		{
			"MP3|MP3 Audio File",
			"WAV|WAVE Audio File",
			"WMA|Windows Media Audio File",
			"OGG|Ogg Vorbis Audio File",
			"M4A|MPEG-4 Audio File",
			"AAC|Advanced Audio Coding File",
			"AIFF|Audio Interchange File Format"
		})]
	[RequiredPlugin("Media")]
	[ToolboxItem(false)]
	public class AudioPlayerView : PlayerView
	{
	}
}
