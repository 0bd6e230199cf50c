/*
 * Tests PlayerView and AudioPlayerView by opening real media files, placing the view on a shown
 * form and waiting for the engine to drive the labels, buttons and track bars. The engine reports
 * from its own thread, so every check pumps the form's message loop through PumpUntil until the
 * expected state appears or a timeout passes. Private controls and engine objects are reached by
 * field name through reflection. Some tests also touch shared global state, namely the
 * visualization setting, trace listeners and the registry, and either restore it or assert on it.
 */
using System;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Declarations;
using Declarations.Media;
using Declarations.Players;
using Microsoft.Win32;
using RaltaTec.Common;
using RaltaTec.Views.Media;
using Xunit;

namespace RaltaTec.Tests
{
	// The media viewer as the main window shows it: opened, then put on a shown form; the engine's
	// events come from its own thread and reach the labels and buttons through the form's loop.
	public class PlayerViewTests : IDisposable
	{
		static readonly string Data = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data");

		readonly Form host = new Form { Width = 900, Height = 500 };

		public void Dispose()
		{
			host.Dispose();
		}

		/// <summary>
		/// Open runs before the view joins the shown form, in the same order the main window uses.
		/// </summary>
		PlayerView Show(PlayerView view, string path)
		{
			view.Open(path);
			view.Dock = DockStyle.Fill;
			host.Controls.Add(view);
			host.Show();
			return view;
		}

		static T Field<T>(PlayerView view, string name)
		{
			// Static is included in the flags, so a field looked up by name may be static as well
			// as per view.
			return (T)typeof(PlayerView).GetField(name, BindingFlags.NonPublic | BindingFlags.Instance | BindingFlags.Static).GetValue(view);
		}

		static string Text(PlayerView view, string label)
		{
			return Field<Label>(view, label).Text;
		}

		/// <summary>
		/// Pumps messages every 20 ms until the condition holds or the time runs out, 10 seconds by
		/// default. Returns a final check of the condition, so a state reached at the last moment
		/// still counts.
		/// </summary>
		static bool PumpUntil(Func<bool> condition, int milliseconds = 10000)
		{
			var clock = Stopwatch.StartNew();
			while (!condition() && clock.ElapsedMilliseconds < milliseconds)
			{
				Application.DoEvents();
				Thread.Sleep(20);
			}
			return condition();
		}

		[Fact]
		public void VideoPlaysWithCountingTimeToTheEnd()
		{
			PlayerView view = Show(new PlayerView(), Path.Combine(Data, "Clip.mp4"));

			// Time labels use hh:mm:ss, and the test clip lasts 3 seconds. The play button is
			// hidden while the clip plays.
			Assert.True(PumpUntil(() => Text(view, "currentTimeLabel") == "00:00:01"));
			Assert.Equal("00:00:03", Text(view, "durationTimeLabel"));
			Assert.True(Field<VISTA_Track>(view, "timelineTrackBar").Value > 0);
			Assert.False(Field<SkinButton>(view, "playButton").Visible);

			// When the clip ends, the play button shows again and both labels reset to zero.
			Assert.True(PumpUntil(() => Field<SkinButton>(view, "playButton").Visible));
			Assert.Equal("00:00:00", Text(view, "currentTimeLabel"));
			Assert.Equal("00:00:00", Text(view, "durationTimeLabel"));
		}

		// The labels are 13 pixels high: in a font too tall for them Mono draws no text at all.
		[Fact]
		public void TimeLabelsDrawTheirText()
		{
			PlayerView view = Show(new PlayerView(), Path.Combine(Data, "Clip.mp4"));
			foreach (string name in new[] { "currentTimeLabel", "durationTimeLabel", "systemTimeLabel" })
			{
				Label label = Field<Label>(view, name);
				using (var image = new Bitmap(label.Width, label.Height))
				{
					label.DrawToBitmap(image, new Rectangle(Point.Empty, label.Size));
					// At least one pixel of each label must be in the label's fore colour, which
					// proves that some text was drawn.
					Assert.Contains(label.ForeColor.ToArgb(), from x in Enumerable.Range(0, image.Width) from y in Enumerable.Range(0, image.Height) select image.GetPixel(x, y).ToArgb());
				}
			}
		}

		[Fact]
		public void PauseSeekStopVolumeAndMute()
		{
			PlayerView view = Show(new PlayerView(), Path.Combine(Data, "Clip.mp4"));
			SkinButton play = Field<SkinButton>(view, "playButton");
			Assert.True(PumpUntil(() => !play.Visible));

			Field<SkinButton>(view, "pauseButton").PerformClick();
			Assert.True(PumpUntil(() => play.Visible));
			VISTA_Track timeline = Field<VISTA_Track>(view, "timelineTrackBar");
			// Moving the timeline to its middle while paused seeks to about the middle of the
			// 3-second clip. The label then shows second 1, and the media stays paused.
			timeline.Value = timeline.Maximum / 2;
			Assert.True(PumpUntil(() => Text(view, "currentTimeLabel") == "00:00:01"));
			Assert.Equal(MediaState.Paused, Field<IMedia>(view, "media").State);

			play.PerformClick();
			Assert.True(PumpUntil(() => !play.Visible));
			Field<SkinButton>(view, "stopButton").PerformClick();
			Assert.True(PumpUntil(() => play.Visible));
			Assert.Equal("00:00:00", Text(view, "currentTimeLabel"));
			// After Stop the time resets and the stop button is disabled until playback starts
			// again.
			Assert.False(Field<SkinButton>(view, "stopButton").Enabled);

			Field<VISTA_Track>(view, "volumeTrackBar").Value = 30;
			// The volume track bar's value is passed to the player unchanged.
			Assert.Equal(30, Field<IDiskPlayer>(view, "player").Volume);

			// Mute swaps the visible button, and unmuting swaps it back.
			Field<SkinButton>(view, "muteOnButton").PerformClick();
			Assert.True(Field<SkinButton>(view, "muteOffButton").Visible);
			Assert.False(Field<SkinButton>(view, "muteOnButton").Visible);
			Field<SkinButton>(view, "muteOffButton").PerformClick();
			Assert.True(Field<SkinButton>(view, "muteOnButton").Visible);
		}

		[Fact]
		public void PositionTheEngineReportsMovesTheTrackBarWithoutSeeking()
		{
			PlayerView view = Show(new PlayerView(), Path.Combine(Data, "Clip.mp4"));
			SkinButton play = Field<SkinButton>(view, "playButton");
			Assert.True(PumpUntil(() => !play.Visible));
			Field<SkinButton>(view, "pauseButton").PerformClick();
			Assert.True(PumpUntil(() => play.Visible));
			IPlayer player = Field<IPlayer>(view, "player");
			float paused = player.Position;

			// Calls the engine's position handler directly with 0.9. The track bar must follow the
			// position, but the player's position must not change, so the handler's update does
			// not trigger a seek.
			typeof(PlayerView).GetMethod("Events_PlayerPositionChanged", BindingFlags.NonPublic | BindingFlags.Instance)
				.Invoke(view, new object[] { player, new Declarations.Events.MediaPlayerPositionChanged(0.9f) });
			// Only pumps messages for 300 ms, so that updates posted from the handler reach the
			// track bar.
			PumpUntil(() => false, 300);

			VISTA_Track timeline = Field<VISTA_Track>(view, "timelineTrackBar");
			// Compares the ratio to 3 decimal places, because the track bar holds whole values.
			Assert.Equal(0.9, timeline.Value / timeline.Maximum, 3);
			Assert.Equal(paused, player.Position);
		}

		[Fact]
		public void AudioPlaysWithTheChosenVisualization()
		{
			var log = new StringWriter();
			var listener = new TextWriterTraceListener(log);
			Trace.Listeners.Add(listener);
			// The visualization name is global. The finally block restores Scope so that later
			// tests and the saved settings are not left on Spectrum.
			Globals.AudioVisualizationName = "Spectrum";
			try
			{
				PlayerView view = Show(new AudioPlayerView(), Path.Combine(Data, "Tone.mp3"));

				Assert.True(PumpUntil(() => Text(view, "durationTimeLabel") == "00:00:02"));
				Trace.Flush();
				// The trace line reports the file, its length in milliseconds and the options
				// passed for the chosen visualization.
				Assert.Contains("Tone.mp3 (2080 ms) with [audio-visual=visualizer, effect-list=Spectrum]", log.ToString());
			}
			finally
			{
				Globals.AudioVisualizationName = "Scope";
				Trace.Listeners.Remove(listener);
			}
		}

		[Fact]
		public void DamagedFileGivesPlayerError()
		{
			string path = Path.Combine(Path.GetTempPath(), "raltatec-media-" + Guid.NewGuid().ToString("N") + ".mp4");
			// A text file with a video extension makes the engine fail while opening it.
			File.WriteAllText(path, "not a video");
			PlayerView view = Show(new PlayerView(), path);

			// The engine's thread shows and closes the message: a form list it changes while it is read is asked again.
			Func<Func<bool>, Func<bool>> formsRead = condition => () => { try { return condition(); } catch (InvalidOperationException) { return false; } };
			Form message = null;
			// Finds the error form by its label text, keeping the match in message so it can be
			// closed next.
			Assert.True(PumpUntil(formsRead(() => (message = Application.OpenForms.Cast<Form>().FirstOrDefault(
				form => form.Controls.OfType<Label>().Any(label => label.Text == "Player error."))) != null)));
			// BeginInvoke runs Close on the thread that owns the message form.
			message.BeginInvoke((Action)message.Close);
			Assert.True(PumpUntil(formsRead(() => !Application.OpenForms.Cast<Form>().Contains(message))));
		}

		[Fact]
		public void ShareSendsTheVideoToTheServer()
		{
			string folder = Path.Combine(Path.GetTempPath(), "raltatec-facebook-" + Guid.NewGuid().ToString("N"));
			// The server started below saves uploads into this folder, where the test then
			// compares the bytes.
			StandinServer.FacebookService.UploadFolder = folder;
			// A visualization chosen before is saved with the other settings, which the next run reads.
			Globals.AudioVisualizationName = "Scope";
			((System.Configuration.ApplicationSettingsBase)typeof(Globals).Assembly.GetType("RaltaTec.Common.Properties.Settings").GetProperty("Default").GetValue(null)).Reload();
			// The server on port 8731 and the answering timer both stay alive until the upload
			// returns.
			using (new StandinServer.Server(8731))
			using (var timer = new System.Windows.Forms.Timer { Interval = 300 })
			{
				PlayerView view = Show(new PlayerView(), Path.Combine(Data, "Clip.mp4"));
				Assert.True(view.SupportsFacebook);
				timer.Tick += (s, e) =>
				{
					foreach (Form form in Application.OpenForms.Cast<Form>().Where(f => f != host).ToArray())
					{
						TextBox[] boxes = form.Controls.OfType<TextBox>().ToArray();
						// The form with exactly two text boxes is taken as the login form: it is
						// filled in and accepted. Any other form is closed, so the upload can go
						// on.
						if (boxes.Length == 2)
						{
							boxes[0].Text = "user@example.com";
							boxes[1].Text = "secret";
							((Button)form.AcceptButton).PerformClick();
						}
						else form.Close();
					}
				};
				timer.Start();
				view.UploadToFacebook();
			}

			// The uploaded file must equal the original byte for byte.
			Assert.Equal(File.ReadAllBytes(Path.Combine(Data, "Clip.mp4")), File.ReadAllBytes(Path.Combine(folder, "Clip.mp4")));
		}

		[Fact]
		public void ClosingAnotherVideoLeavesThisOneWorking()
		{
			PlayerView view = Show(new PlayerView(), Path.Combine(Data, "Clip.mp4"));
			// A second view opens and closes the same clip. This must not stop or break the first
			// view's playback or controls.
			using (var other = new PlayerView())
			{
				other.Open(Path.Combine(Data, "Clip.mp4"));
				other.Close();
			}

			Assert.True(PumpUntil(() => Text(view, "currentTimeLabel") == "00:00:01"));
			Field<SkinButton>(view, "pauseButton").PerformClick();
			Assert.True(PumpUntil(() => Field<SkinButton>(view, "playButton").Visible));
			Assert.Equal(MediaState.Paused, Field<IMedia>(view, "media").State);
		}

		[Fact]
		public void ClosingStopsThePlayerAndStoresTheVolume()
		{
			PlayerView view = Show(new PlayerView(), Path.Combine(Data, "Clip.mp4"));
			Assert.True(PumpUntil(() => !Field<SkinButton>(view, "playButton").Visible));
			Field<VISTA_Track>(view, "volumeTrackBar").Value = 40;

			view.Close();

			Assert.Equal(MediaState.Stopped, Field<IMedia>(view, "media").State);
			// Close stores the last volume under the current user's RaltaTec key as AudioVolume.
			Assert.Equal(40, Registry.GetValue(@"HKEY_CURRENT_USER\SOFTWARE\RaltaTec", "AudioVolume", null));
		}
	}
}
