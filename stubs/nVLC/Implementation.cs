// Stand-in for nVLC's Implementation over libvlc: a plain engine with no decoding and no output.
// A medium's length is read from its file through TagLibSharp; the player counts time while it
// plays and reports states, time and position from a thread of its own, as the engine does. A file
// whose length cannot be read is an error when played.
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Linq;
using System.Threading;
using Declarations;
using Declarations.Events;
using Declarations.Media;
using Declarations.Players;

namespace Implementation
{
	public sealed class MediaPlayerFactory : IMediaPlayerFactory
	{
		/// <summary>The flag tells the engine to look for libvlc; the stand-in needs none.</summary>
		public MediaPlayerFactory(bool findLibvlc)
		{
		}

		public T CreatePlayer<T>() where T : IPlayer
		{
			return (T)(object)new DiskPlayer();
		}

		public T CreateMedia<T>(string input) where T : IMedia
		{
			return (T)(object)new MediaItem(input);
		}

		public T CreateMediaList<T>(IEnumerable<string> mediaItems) where T : IMediaList
		{
			return (T)(object)new MediaList(mediaItems.Select(input => new MediaItem(input)));
		}

		public T CreateMediaListPlayer<T>(IMediaList mediaList) where T : IMediaListPlayer
		{
			return (T)(object)new MediaListPlayer((MediaList)mediaList);
		}

		public void Dispose()
		{
		}
	}

	internal sealed class MediaItem : IMedia
	{
		private readonly List<string> options = new List<string>();
		private bool parsed;

		internal MediaItem(string input)
		{
			Input = input;
			Length = -1;
		}

		internal string Input { get; private set; }

		/// <summary>Milliseconds; -1 until parsed or when the file cannot be read.</summary>
		internal long Length { get; private set; }

		internal IEnumerable<string> Options
		{
			get { return options; }
		}

		public MediaState State { get; internal set; }

		public void Parse(bool async)
		{
			if (parsed) return;
			parsed = true;
			try
			{
				using (TagLib.File file = TagLib.File.Create(Input))
				{
					Length = (long)file.Properties.Duration.TotalMilliseconds;
				}
			}
			catch (Exception ex)
			{
				Trace.WriteLine(string.Format("nVLC: cannot read {0}: {1}", Input, ex.Message));
			}
		}

		public void AddOptions(IEnumerable<string> options)
		{
			this.options.AddRange(options);
		}

		public void Dispose()
		{
		}
	}

	internal sealed class MediaList : IMediaList
	{
		private readonly List<MediaItem> items;

		internal MediaList(IEnumerable<MediaItem> items)
		{
			this.items = items.ToList();
		}

		public int Count
		{
			get { return items.Count; }
		}

		public IMedia this[int index]
		{
			get { return items[index]; }
		}

		public void Dispose()
		{
		}
	}

	internal sealed class DiskPlayer : IDiskPlayer, IEventBroker
	{
		private const int TickMilliseconds = 250;

		private readonly object sync = new object();
		private readonly Queue<Action> pending = new Queue<Action>();
		private readonly Stopwatch clock = new Stopwatch();
		private MediaItem media;
		private long time;
		private bool lengthReported;
		private bool seeked;
		private bool muted;
		private bool disposed;

		internal DiskPlayer()
		{
			Volume = 100;
			new Thread(Run) { IsBackground = true, Name = "nVLC player" }.Start();
		}

		public event EventHandler<MediaPlayerTimeChanged> TimeChanged;
		public event EventHandler<MediaPlayerPositionChanged> PlayerPositionChanged;
		public event EventHandler<MediaPlayerLengthChanged> PlayerLengthChanged;
		public event EventHandler MediaEnded;
		public event EventHandler PlayerPlaying;
		public event EventHandler PlayerPaused;
		public event EventHandler PlayerStopped;
		public event EventHandler PlayerEncounteredError;

		public IEventBroker Events
		{
			get { return this; }
		}

		public IntPtr WindowHandle { get; set; }

		public int Volume { get; set; }

		public void ToggleMute()
		{
			muted = !muted;
		}

		public void Open(IMedia media)
		{
			lock (sync)
			{
				this.media = (MediaItem)media;
				time = 0;
				lengthReported = false;
				seeked = false;
			}
		}

		/// <summary>Resumes a paused medium; otherwise plays it from the start.</summary>
		public void Play()
		{
			lock (sync)
			{
				if (media == null || media.State == MediaState.Playing) return;
				if (media.State != MediaState.Paused)
				{
					media.Parse(false);
					if (media.Length < 0)
					{
						media.State = MediaState.Error;
						Raise(() => PlayerEncounteredError?.Invoke(this, EventArgs.Empty));
						return;
					}
					time = 0;
					Trace.WriteLine(string.Format("nVLC: playing {0} ({1} ms) with [{2}]", media.Input, media.Length, string.Join(", ", media.Options)));
				}
				media.State = MediaState.Playing;
				clock.Restart();
				Raise(() => PlayerPlaying?.Invoke(this, EventArgs.Empty));
				if (!lengthReported)
				{
					lengthReported = true;
					long length = media.Length;
					Raise(() => PlayerLengthChanged?.Invoke(this, new MediaPlayerLengthChanged(length)));
				}
			}
		}

		public void Pause()
		{
			lock (sync)
			{
				if (media == null || media.State != MediaState.Playing) return;
				Advance();
				media.State = MediaState.Paused;
				Raise(() => PlayerPaused?.Invoke(this, EventArgs.Empty));
			}
		}

		public void Stop()
		{
			lock (sync)
			{
				if (media == null || (media.State != MediaState.Playing && media.State != MediaState.Paused && media.State != MediaState.Ended)) return;
				media.State = MediaState.Stopped;
				time = 0;
				Raise(() => PlayerStopped?.Invoke(this, EventArgs.Empty));
			}
		}

		/// <summary>Seeks while a medium plays or is paused; otherwise does nothing.</summary>
		public float Position
		{
			get
			{
				lock (sync)
				{
					return media == null || media.Length <= 0 ? 0f : (float)time / media.Length;
				}
			}
			set
			{
				lock (sync)
				{
					if (media == null || media.Length <= 0 || (media.State != MediaState.Playing && media.State != MediaState.Paused)) return;
					Advance();
					long target = (long)Math.Round(Math.Max(0f, Math.Min(1f, value)) * (double)media.Length);
					time = target;
					// The next report of the engine's thread tells the new time, as the engine does.
					seeked = true;
					Monitor.Pulse(sync);
				}
			}
		}

		public void Dispose()
		{
			lock (sync)
			{
				disposed = true;
				Monitor.Pulse(sync);
			}
		}

		/// <summary>Called with the lock held: moves the time on by the time played since the last call, to the end at most.</summary>
		private void Advance()
		{
			if (media.State != MediaState.Playing) return;
			time = Math.Min(media.Length, time + clock.ElapsedMilliseconds);
			clock.Restart();
		}

		private void ReportTime()
		{
			long now = time;
			float position = media.Length > 0 ? (float)now / media.Length : 0f;
			Raise(() => TimeChanged?.Invoke(this, new MediaPlayerTimeChanged(now)));
			Raise(() => PlayerPositionChanged?.Invoke(this, new MediaPlayerPositionChanged(position)));
		}

		/// <summary>Called with the lock held: the engine's thread raises the event, in order, once the lock is free.</summary>
		private void Raise(Action raise)
		{
			pending.Enqueue(raise);
			Monitor.Pulse(sync);
		}

		private void Run()
		{
			while (true)
			{
				Action[] raise;
				lock (sync)
				{
					if (pending.Count == 0 && !disposed) Monitor.Wait(sync, TickMilliseconds);
					if (disposed) return;
					bool playing = media != null && media.State == MediaState.Playing;
					if ((playing && clock.ElapsedMilliseconds >= TickMilliseconds) || seeked)
					{
						seeked = false;
						Advance();
						ReportTime();
						if (playing && time >= media.Length)
						{
							media.State = MediaState.Ended;
							Raise(() => MediaEnded?.Invoke(this, EventArgs.Empty));
						}
					}
					raise = pending.ToArray();
					pending.Clear();
				}
				foreach (Action action in raise)
				{
					try
					{
						action();
					}
					catch (Exception ex)
					{
						Trace.WriteLine("nVLC: an event handler failed: " + ex);
					}
				}
			}
		}
	}

	/// <summary>Plays the media of a list one after the other through its inner player.</summary>
	internal sealed class MediaListPlayer : IMediaListPlayer
	{
		private readonly MediaList list;
		private readonly DiskPlayer inner = new DiskPlayer();
		private int index = -1;

		internal MediaListPlayer(MediaList list)
		{
			this.list = list;
			inner.Events.MediaEnded += (sender, e) =>
			{
				if (index + 1 < list.Count) Next();
			};
		}

		public IVideoPlayer InnerPlayer
		{
			get { return inner; }
		}

		public IEventBroker Events
		{
			get { return inner.Events; }
		}

		public float Position
		{
			get { return inner.Position; }
			set { inner.Position = value; }
		}

		public void Open(IMedia media)
		{
			inner.Open(media);
		}

		public void Play()
		{
			if (index < 0 && list.Count > 0) Next();
			else inner.Play();
		}

		private void Next()
		{
			index++;
			inner.Open(list[index]);
			inner.Play();
		}

		public void Pause()
		{
			inner.Pause();
		}

		public void Stop()
		{
			inner.Stop();
		}

		public void Dispose()
		{
			inner.Dispose();
		}
	}
}
