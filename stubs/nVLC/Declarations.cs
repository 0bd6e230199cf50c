// Stand-in for nVLC's Declarations: the engine's interfaces, states and event arguments, only those
// the media viewer uses.
using System;
using System.Collections.Generic;
using Declarations.Events;
using Declarations.Media;
using Declarations.Players;

namespace Declarations
{
	public enum MediaState { NothingSpecial, Opening, Buffering, Playing, Paused, Stopped, Ended, Error }

	public interface IMediaPlayerFactory : IDisposable
	{
		T CreatePlayer<T>() where T : IPlayer;

		T CreateMedia<T>(string input) where T : IMedia;

		T CreateMediaList<T>(IEnumerable<string> mediaItems) where T : IMediaList;

		T CreateMediaListPlayer<T>(IMediaList mediaList) where T : IMediaListPlayer;
	}
}

namespace Declarations.Media
{
	public interface IMedia : IDisposable
	{
		MediaState State { get; }

		/// <summary>Reads the medium's properties, its length among them.</summary>
		void Parse(bool async);

		/// <summary>Options the engine plays the medium with, each "name=value".</summary>
		void AddOptions(IEnumerable<string> options);
	}

	public interface IMediaList : IDisposable
	{
		int Count { get; }

		IMedia this[int index] { get; }
	}
}

namespace Declarations.Players
{
	public interface IPlayer : IDisposable
	{
		IEventBroker Events { get; }

		void Open(IMedia media);

		void Play();

		void Pause();

		void Stop();

		/// <summary>Where playback is, from 0 to 1; setting it seeks.</summary>
		float Position { get; set; }
	}

	public interface IVideoPlayer : IPlayer
	{
		/// <summary>The window the picture is drawn into.</summary>
		IntPtr WindowHandle { get; set; }

		/// <summary>Volume in percent.</summary>
		int Volume { get; set; }

		void ToggleMute();
	}

	public interface IDiskPlayer : IVideoPlayer
	{
	}

	public interface IMediaListPlayer : IPlayer
	{
		IVideoPlayer InnerPlayer { get; }
	}
}

namespace Declarations.Events
{
	/// <summary>The player's events; they come from the engine's own thread.</summary>
	public interface IEventBroker
	{
		event EventHandler<MediaPlayerTimeChanged> TimeChanged;
		event EventHandler<MediaPlayerPositionChanged> PlayerPositionChanged;
		event EventHandler<MediaPlayerLengthChanged> PlayerLengthChanged;
		event EventHandler MediaEnded;
		event EventHandler PlayerPlaying;
		event EventHandler PlayerPaused;
		event EventHandler PlayerStopped;
		event EventHandler PlayerEncounteredError;
	}

	public class MediaPlayerTimeChanged : EventArgs
	{
		public MediaPlayerTimeChanged(long newTime)
		{
			NewTime = newTime;
		}

		/// <summary>Milliseconds from the start.</summary>
		public long NewTime { get; private set; }
	}

	public class MediaPlayerPositionChanged : EventArgs
	{
		public MediaPlayerPositionChanged(float newPosition)
		{
			NewPosition = newPosition;
		}

		public float NewPosition { get; private set; }
	}

	public class MediaPlayerLengthChanged : EventArgs
	{
		public MediaPlayerLengthChanged(long newLength)
		{
			NewLength = newLength;
		}

		/// <summary>Milliseconds.</summary>
		public long NewLength { get; private set; }
	}
}
