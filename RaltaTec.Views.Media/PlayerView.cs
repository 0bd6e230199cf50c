using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Windows.Forms;
using Declarations;
using Declarations.Events;
using Declarations.Media;
using Declarations.Players;
using DevExpress.XtraEditors;
using RaltaTec.Common;
using RaltaTec.Facebook;
using Implementation;
using RaltaTec.Localization;
using ToolTip = System.Windows.Forms.ToolTip;

namespace RaltaTec.Views.Media
{
    [ExtensionsGroupName("Video and audio")]
    [SupportedExtensionsAttribute(new[]
                                      {
                                          "WMV|Windows Media Video",
                                          "AVI|Audio Video Interleave",
                                          "FLV|Flash Video",
                                          "MPG|MPEG Video",
                                          "MPEG|MPEG Video",
                                          "MOV|Apple QuickTime Movie",
                                          "MP4|MPEG-4 Video",
                                          "MKV|Matroska Video File",
                                          "M4V|iTunes Video File",
                                          "3GP|3GPP Multimedia File",
                                          "VOB|DVD Video Object File",
                                          "FLAC|Free Lossless Audio Codec File",
                                          "MTS|AVCHD Video File",
                                          "DIVX|DivX-Encoded Movie File",
                                          "M2TS|Blu-ray BDAV Video File",
                                          "M2T|HDV Video File",
                                          "REC|Topfield PVR Recording",
                                          "VRO|DVD Video Recording Format",
                                          "TOD|JVC Everio Video Capture File",
                                          "TS|Video Transport Stream File",
                                          "3G2|3GPP2 Multimedia File",
                                          "MXF|Material Exchange Format File",
                                          "IFO|DVD-Video Disc Information File"
                                      })]
    [RequiredPluginAttribute("Media")]
[ToolboxItem(false)]
public class PlayerView : Viewer, ITranslatable {

	protected int DemoTimeLimit = 5;

        public PlayerView()
        {
            InitializeComponent();
            ((ITranslatable)this).Translate();

            uiSync.Init(this);
            UpdateSystemTime();
        }

        public override string DemoBarText
        {
            get { return "You are using the DEMO version of RaltaTec - please register now to play full media."; }
        }

        public override string NagScreenBody
        {
            get
            {
                return string.Format("You are using the DEMO version of RaltaTec, which restricts the playing of video files to the first {0} seconds. Registering your copy of RaltaTec will enable you to play the FULL length video and audio, including unrestricted viewing, printing, and saving of over 150+ file types (file extensions).", DemoTimeLimit);
            }
        }

        public override string NagScreenTitle
        {
            get { return "Register Now To Play Full Media"; }
        }

        private IDiskPlayer DiskPlayer
        {
            get { return (IDiskPlayer) player; }
        }

        private IMediaListPlayer MediaListPlayer
        {
            get { return (IMediaListPlayer) player; }
        }

    public override bool SupportsFacebook
    {
      get
      {
        return FacebookUploader.IsExtensionUploadSupported(
          Path.GetExtension(OpenFilePath));
      }
    }

    public override void UploadToFacebook()
    {
      FacebookUploader.UploadFiles(new[] { OpenFilePath }, this);
    }

        public override bool ShowTimedNagScreen
        {
            get { return false; }
        }

        void ITranslatable.Translate()
        {
            FORM_Tooltip.SetToolTip(playButton, Translator.MainInstance.TranslateString("Play"));
            FORM_Tooltip.SetToolTip(pauseButton, Translator.MainInstance.TranslateString("Pause"));
            FORM_Tooltip.SetToolTip(stopButton, Translator.MainInstance.TranslateString("Stop"));
            FORM_Tooltip.SetToolTip(muteOnButton, Translator.MainInstance.TranslateString("Mute"));
            FORM_Tooltip.SetToolTip(muteOffButton, Translator.MainInstance.TranslateString("Mute"));
            FORM_Tooltip.SetToolTip(timelineTrackBar, Translator.MainInstance.TranslateString("Search"));
            FORM_Tooltip.SetToolTip(volumeTrackBar, Translator.MainInstance.TranslateString("Volume"));
            FORM_Tooltip.SetToolTip(fullScreenButton, Translator.MainInstance.TranslateString("Full screen"));
        }

        public override void Open(string filePath)
        {
            base.Open(filePath);
            // The engine's first events come before the view is shown and are invoked on its handle.
            if (!IsHandleCreated) CreateHandle();
            InitPlay();
        }

        public override void Close ()
        {
            base.Close();
            UpdateRegistryAudioVolume(volumeTrackBar.Value);
            DetachPlayerEventHandlers();
            player.Stop();
            m_factory.Dispose();

            if (isPlayList)
            {
                playlist.Dispose();
                MediaListPlayer.InnerPlayer.Dispose();
            }
            else
            {
                media.Dispose();
            }

            player.Dispose();
        }

        private void AttachPlayerEventHandlers()
        {
            player.Events.PlayerPositionChanged += Events_PlayerPositionChanged;
            player.Events.PlayerLengthChanged += Events_PlayerLengthChanged;
            player.Events.TimeChanged += Events_TimeChanged;
            player.Events.MediaEnded += Events_MediaEnded;
            player.Events.PlayerPlaying += Events_PlayerPlaying;
            player.Events.PlayerPaused += Events_PlayerPaused;
            player.Events.PlayerStopped += Events_PlayerStopped;
            player.Events.PlayerEncounteredError += Events_PlayerEncounteredError;
        }

        private void DetachPlayerEventHandlers()
        {
            player.Events.PlayerPositionChanged -= Events_PlayerPositionChanged;
            player.Events.PlayerLengthChanged -= Events_PlayerLengthChanged;
            player.Events.TimeChanged -= Events_TimeChanged;
            player.Events.MediaEnded -= Events_MediaEnded;
            player.Events.PlayerPlaying -= Events_PlayerPlaying;
            player.Events.PlayerPaused -= Events_PlayerPaused;
            player.Events.PlayerStopped -= Events_PlayerStopped;
            player.Events.PlayerEncounteredError -= Events_PlayerEncounteredError;
        }

        private bool durationAvailable;
        private TimeSpan currentDuration;

        private void Events_PlayerLengthChanged(object sender, MediaPlayerLengthChanged e)
        {
            currentDuration = TimeSpan.FromMilliseconds(e.NewLength);
            uiSync.Execute(() => this.durationTimeLabel.Text = currentDuration.ToString().Substring(0, 8));
            
            if (e.NewLength != 0)
            {
                uiSync.Execute(() => this.timelineTrackBar.Maximum = e.NewLength);
                durationAvailable = true;
            }
            else
            {
                uiSync.Execute(() => this.timelineTrackBar.Maximum = 100.0);
                durationAvailable = false;
            }
        }

        private delegate void Events_PlayerPositionChangedMethodInvoker(object sender,MediaPlayerPositionChanged e);

        private void Events_PlayerPositionChanged(object sender, MediaPlayerPositionChanged e)
        {
            if (InvokeRequired)
            {
                Invoke(new Events_PlayerPositionChangedMethodInvoker(Events_PlayerPositionChanged), sender, e);
                return;
            }
            // if we know the length of the media, we can report the new time position
            // otherwise, we can only report the new position (between 0.0 and 1.0)
            if (durationAvailable)
            {
                uiSync.Execute(() => ShowPosition(this.timelineTrackBar.Maximum* e.NewPosition));
                uiSync.Execute(()=> CheckDemoLimit(e.NewPosition));
                ShowPosition(timelineTrackBar.Maximum * e.NewPosition);
                CheckDemoLimit(e.NewPosition);
                CheckDemoLimit(e.NewPosition);
            }
            else
            {
                ShowPosition((int)(e.NewPosition * 100));
            }
        }
        private void UpdatePosition(float newPosition) {

    // if we know the length of the media, we can report the new time position
    // otherwise, we can only report the new position (between 0.0 and 1.0)
    if (durationAvailable) {
      uiSync.Execute(() => ShowPosition(this.timelineTrackBar.Maximum * newPosition));
      uiSync.Execute(() => CheckDemoLimit(newPosition));
      ShowPosition(timelineTrackBar.Maximum * newPosition);
      CheckDemoLimit(newPosition);
      CheckDemoLimit(newPosition);
    } else {
      ShowPosition((int)(newPosition * 100));
    }
  }

        private void Events_PlayerPlaying(object sender, EventArgs e)
        {
            uiSync.Execute(SetPlayingUIState);
        }

        private void Events_PlayerPaused(object sender, EventArgs e)
        {
            uiSync.Execute(SetPausedUIState);
        }

        private void Events_PlayerStopped(object sender, EventArgs e)
        {
            uiSync.Execute(SetStoppedUIState);
        }

        private void Events_PlayerEncounteredError(object sender, EventArgs e)
        {
            XtraMessageBox.Show(
                Translator.MainInstance.TranslateString("Player error."),
                Application.ProductName,
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning);
        }

        private void Events_MediaEnded(object sender, EventArgs e)
        {
            uiSync.Execute(SetStoppedUIState);
        }

        private void Events_TimeChanged(object sender, MediaPlayerTimeChanged e)
        {
            uiSync.Execute(() => this.currentTimeLabel.Text = TimeSpan.FromMilliseconds(e.NewTime).ToString().Substring(0, 8));
        }

        private void playButton_Click(object sender, EventArgs e)
        {
            if (isPlayList)
            {
                if (playlist[playlist.Count - 1].State == MediaState.Ended ||
                    (media != null && media.State == MediaState.Stopped))
                {
                    Close();
                    InitPlay();
                }
                else
                {
                    player.Play();
                }
            }
            else
            {
                if (media.State == MediaState.Ended ||
                    media.State == MediaState.Stopped)
                {
                    Close();
                    InitPlay();
                }
                else
                {
                    player.Play();
                }
            }
        }

        void DoStop()
        {
            player.Stop();
        }

        private void stopButton_Click(object sender, EventArgs e)
        {
            nagFlag = false;
            DoStop();
        }

        private void pauseButton_Click(object sender, EventArgs e)
        {
            player.Pause();
        }

        private void timelineTrackBar_Scroll(object sender, ScrollEventArgs e)
        {
            if (durationAvailable)
            {
                player.Position =(float) (this.timelineTrackBar.Value/this.timelineTrackBar.Maximum);
            }
            else
            {
                player.Position = (float)this.timelineTrackBar.Value/100;
            }
        }

        // Set while the track bar follows the player's own position, which is no seek.
        private bool showingPosition;

        private void ShowPosition(double value)
        {
            showingPosition = true;
            timelineTrackBar.Value = value;
            showingPosition = false;
        }

        private void timelineTrackBar_ValueChanged(object sender, EventArgs e)
        {
            if (showingPosition) return;
            if (durationAvailable)
            {
                var seekTo = (float) (this.timelineTrackBar.Value/this.timelineTrackBar.Maximum);
                player.Position = seekTo;
            }
            else
            {
                player.Position = (float) this.timelineTrackBar.Value/100;
            }
        }

        private void muteOnButton_Click(object sender, EventArgs e)
        {
            ToggleMute();
            this.muteOffButton.Visible = true;
            this.muteOnButton.Visible = false;
        }

        private void muteOffButton_Click(object sender, EventArgs e)
        {
            ToggleMute();
            this.muteOffButton.Visible = false;
            this.muteOnButton.Visible = true;

        }

        private void volumeTrackBar_ValueChanged(object sender, EventArgs e)
        {
            if (isPlayList)
            {
                MediaListPlayer.InnerPlayer.Volume = Convert.ToInt32(this.volumeTrackBar.Value);
            }
            else
            {
                
                DiskPlayer.Volume = Convert.ToInt32(this.volumeTrackBar.Value);
            }
        }

        private bool isPlayList;
        private bool nagFlag;
        private IMediaPlayerFactory m_factory;
        private IPlayer player;
        private IMedia media;
        private IMediaList playlist;

        private void SetStoppedUIState()
        {
            Console.WriteLine("stopped");
            this.timelineTrackBar.Value = 0.0;
            this.timelineTrackBar.Enabled = false;
            this.currentTimeLabel.Text = "00:00:00";
            this.durationTimeLabel.Text = "00:00:00";
            this.stopButton.Enabled = false;            
            this.playButton.Visible = true;
            this.pauseButton.Visible = false;
            if (nagFlag)
            {
                using (var nagScreen = new NagScreen())
                {
                    nagFlag = true;
                    nagScreen.ShowMessage(this, Translator.MainInstance.TranslateString(this.NagScreenTitle),
                                          Translator.MainInstance.TranslateString(this.NagScreenBody));
                }
            }
        }

        private void SetPausedUIState()
        {
#if DEBUG
            Console.WriteLine("Paused");
#endif
           this.pauseButton.Visible = false;
           this.playButton.Visible = true;
        }

        private void SetPlayingUIState()
        {
#if DEBUG
            Console.WriteLine("playing");
#endif
            this.pauseButton.Visible = true;
            this.playButton.Visible = false;
            this.stopButton.Enabled = true;
            this.timelineTrackBar.Enabled = true;
        }

        private void timer1_Tick(object sender, EventArgs e)
        {

        }

        private void UpdateSystemTime()
        {
            this.systemTimeLabel.Text = DateTime.Now.ToString("hh:mm:ss");
        }

        private void UpdateRegistryAudioVolume(double UseAudioVolume)
        {

            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\\SOFTWARE\\RaltaTec", "AudioVolume", Convert.ToInt32(UseAudioVolume), Microsoft.Win32.RegistryValueKind.DWord);

        }

        public void StopIfPlaying()
        {
        }


        private void ToggleMute()
        {
            if (isPlayList)
            {
                MediaListPlayer.InnerPlayer.ToggleMute();
            }
            else
            {
                DiskPlayer.ToggleMute();
            }
        }

        protected virtual void InitPlay()
        {
            nagFlag = false;
            var ext = Path.GetExtension(OpenFilePath).ToLower();
            isPlayList = ext == ".m3u" || ext == ".pls" || ext == ".xspf";
            if (isPlayList)
            {
                m_factory = new MediaPlayerFactory(false);

                List<string> optsList = new List<string>{ OpenFilePath};
                playlist = m_factory.CreateMediaList<IMediaList>(optsList);

                player = m_factory.CreateMediaListPlayer<IMediaListPlayer>(playlist);
                ((IMediaListPlayer) player).InnerPlayer.WindowHandle = screen.Handle;

                volumeTrackBar.Value = ((IMediaListPlayer) player).InnerPlayer.Volume;
            }
            else
            {
                m_factory = new MediaPlayerFactory(false);
                player = m_factory.CreatePlayer<IDiskPlayer>();
                ((IDiskPlayer) player).WindowHandle = screen.Handle;


                volumeTrackBar.Value = ((IDiskPlayer) player).Volume;

                media = m_factory.CreateMedia<IMedia>(OpenFilePath);
                player.Open(media);

                media.Parse(true);
            }
            
            DetachPlayerEventHandlers();
            AttachPlayerEventHandlers();

            if (GetType().Equals(typeof(AudioPlayerView)) && media != null)
            {
                media.AddOptions(new[] { "audio-visual=visualizer" });
                media.AddOptions(new[] { string.Format("effect-list={0}", Globals.AudioVisualizationName) });
            }

            player.Play();
        }

        private void CheckDemoLimit(float position)
        {
            var license = RaltaTec.Licensing.LicenseManager.CurrentLicense;
        }

        private void backgroundWorker1_DoWork(object sender, DoWorkEventArgs e)
        {
            DoStop();
        }

        private void timelineTrackBar_Scroll_1(object sender, ScrollEventArgs e)
        {

        }

        // Each view marshals its engine's events onto its own handle.
        private readonly UISync uiSync = new UISync();

        private class UISync
        {
            private ISynchronizeInvoke Sync;

            public void Init(ISynchronizeInvoke sync)
            {
                Sync = sync;
            }

            public void Execute(Action action)
            {
                Sync.BeginInvoke(action, null);
            }
        }

        private IContainer components;
        private System.Windows.Forms.Panel commandPanel;
        private System.Windows.Forms.Label systemTimeLabel;
        private System.Windows.Forms.Label durationTimeLabel;
        private VISTA_Track timelineTrackBar;
        private SkinButton stopButton;
        private VISTA_Track volumeTrackBar;
        private SkinButton muteOnButton;
        private SkinButton muteOffButton;
        private SkinButton pauseButton;
        private SkinButton fullScreenButton;
        private System.Windows.Forms.Label currentTimeLabel;
        private SkinButton playButton;
        private System.Windows.Forms.PictureBox leftPanelPictureBox;
        private System.Windows.Forms.PictureBox centerPanelPictureBox;
        private System.Windows.Forms.PictureBox rightPanelPictureBox;
        private System.Windows.Forms.PictureBox fillPanelPictureBox;
        private ToolTip FORM_Tooltip;
        private System.Windows.Forms.Panel screen;
        private System.Windows.Forms.Timer timer1;
        private BackgroundWorker backgroundWorker1;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(PlayerView));
            this.commandPanel = new System.Windows.Forms.Panel();
            this.systemTimeLabel = new System.Windows.Forms.Label();
            this.durationTimeLabel = new System.Windows.Forms.Label();
            this.timelineTrackBar = new VISTA_Track();
            this.stopButton = new SkinButton();
            this.volumeTrackBar = new VISTA_Track();
            this.muteOnButton = new SkinButton();
            this.muteOffButton = new SkinButton();
            this.pauseButton = new SkinButton();
            this.fullScreenButton = new SkinButton();
            this.currentTimeLabel = new System.Windows.Forms.Label();
            this.playButton = new SkinButton();
            this.leftPanelPictureBox = new System.Windows.Forms.PictureBox();
            this.centerPanelPictureBox = new System.Windows.Forms.PictureBox();
            this.rightPanelPictureBox = new System.Windows.Forms.PictureBox();
            this.fillPanelPictureBox = new System.Windows.Forms.PictureBox();
            this.FORM_Tooltip = new System.Windows.Forms.ToolTip();
            this.screen = new System.Windows.Forms.Panel();
            this.timer1 = new System.Windows.Forms.Timer();
            this.backgroundWorker1 = new System.ComponentModel.BackgroundWorker();
            this.commandPanel.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.leftPanelPictureBox)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.centerPanelPictureBox)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.rightPanelPictureBox)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.fillPanelPictureBox)).BeginInit();
            this.SuspendLayout();
            // 
            // commandPanel
            // 
            this.commandPanel.BackColor = System.Drawing.Color.FromArgb(27, 29, 41);
            this.commandPanel.Controls.Add(this.systemTimeLabel);
            this.commandPanel.Controls.Add(this.durationTimeLabel);
            this.commandPanel.Controls.Add(this.timelineTrackBar);
            this.commandPanel.Controls.Add(this.stopButton);
            this.commandPanel.Controls.Add(this.volumeTrackBar);
            this.commandPanel.Controls.Add(this.muteOnButton);
            this.commandPanel.Controls.Add(this.muteOffButton);
            this.commandPanel.Controls.Add(this.pauseButton);
            this.commandPanel.Controls.Add(this.fullScreenButton);
            this.commandPanel.Controls.Add(this.currentTimeLabel);
            this.commandPanel.Controls.Add(this.playButton);
            this.commandPanel.Controls.Add(this.leftPanelPictureBox);
            this.commandPanel.Controls.Add(this.centerPanelPictureBox);
            this.commandPanel.Controls.Add(this.rightPanelPictureBox);
            this.commandPanel.Controls.Add(this.fillPanelPictureBox);
            this.commandPanel.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.commandPanel.Location = new System.Drawing.Point(0, 558);
            this.commandPanel.Name = "commandPanel";
            this.commandPanel.Size = new System.Drawing.Size(958, 69);
            this.commandPanel.TabIndex = 4;
            // 
            // systemTimeLabel
            // 
            this.systemTimeLabel.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.systemTimeLabel.BackColor = System.Drawing.Color.FromArgb(18, 18, 18);
            this.systemTimeLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.systemTimeLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.systemTimeLabel.ForeColor = System.Drawing.Color.FromArgb(134, 153, 190);
            this.systemTimeLabel.Location = new System.Drawing.Point(347, 35);
            this.systemTimeLabel.Margin = new System.Windows.Forms.Padding(0);
            this.systemTimeLabel.Name = "systemTimeLabel";
            this.systemTimeLabel.Size = new System.Drawing.Size(49, 13);
            this.systemTimeLabel.TabIndex = 13;
            this.systemTimeLabel.Text = "00:00:00";
            // 
            // durationTimeLabel
            // 
            this.durationTimeLabel.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.durationTimeLabel.BackColor = System.Drawing.Color.FromArgb(18, 18, 18);
            this.durationTimeLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.durationTimeLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.durationTimeLabel.ForeColor = System.Drawing.Color.FromArgb(134, 153, 190);
            this.durationTimeLabel.Location = new System.Drawing.Point(553, 35);
            this.durationTimeLabel.Name = "durationTimeLabel";
            this.durationTimeLabel.Size = new System.Drawing.Size(60, 13);
            this.durationTimeLabel.TabIndex = 4;
            this.durationTimeLabel.Text = "/  00:00:00";
            // 
            // timelineTrackBar
            // 
            this.timelineTrackBar.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.timelineTrackBar.BackColor = System.Drawing.Color.FromArgb(27, 29, 41);
            this.timelineTrackBar.BackgroundImage = global::RaltaTec.Views.Media.Properties.Resources.movie_track_back;
            this.timelineTrackBar.Location = new System.Drawing.Point(4, 2);
            this.timelineTrackBar.Margin = new System.Windows.Forms.Padding(0);
            this.timelineTrackBar.Maximum = 100D;
            this.timelineTrackBar.Minimum = 0D;
            this.timelineTrackBar.MinimumSize = new System.Drawing.Size(14, 6);
            this.timelineTrackBar.Name = "timelineTrackBar";
            this.timelineTrackBar.Size = new System.Drawing.Size(950, 9);
            this.timelineTrackBar.TabIndex = 0;
            this.timelineTrackBar.Value = 0D;
            this.timelineTrackBar.ValueChanged += new System.EventHandler(this.timelineTrackBar_ValueChanged);
            this.timelineTrackBar.Scroll += new System.Windows.Forms.ScrollEventHandler(this.timelineTrackBar_Scroll_1);
            // 
            // stopButton
            // 
            this.stopButton.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.stopButton.BackColor = System.Drawing.Color.FromArgb(27, 29, 41);
            this.stopButton.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("stopButton.BackgroundImage")));
            this.stopButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.stopButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(1, 255, 255, 255);
            this.stopButton.FlatAppearance.BorderSize = 0;
            this.stopButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent;
            this.stopButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent;
            this.stopButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.stopButton.Font = new System.Drawing.Font("Trebuchet MS", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.stopButton.ForeColor = System.Drawing.Color.FromArgb(134, 153, 190);
            this.stopButton.Location = new System.Drawing.Point(427, 23);
            this.stopButton.Margin = new System.Windows.Forms.Padding(0);
            this.stopButton.Name = "stopButton";
            this.stopButton.Resource = "BTN_Stop";
            this.stopButton.Size = new System.Drawing.Size(25, 25);
            this.stopButton.TabIndex = 11;
            this.stopButton.UseVisualStyleBackColor = true;
            this.stopButton.Click += new System.EventHandler(this.stopButton_Click);
            // 
            // volumeTrackBar
            // 
            this.volumeTrackBar.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.volumeTrackBar.BackColor = System.Drawing.Color.FromArgb(27, 29, 41);
            this.volumeTrackBar.BackgroundImage = global::RaltaTec.Views.Media.Properties.Resources.sound_track_back;
            this.volumeTrackBar.Location = new System.Drawing.Point(641, 31);
            this.volumeTrackBar.Margin = new System.Windows.Forms.Padding(0);
            this.volumeTrackBar.Maximum = 100D;
            this.volumeTrackBar.Minimum = 1D;
            this.volumeTrackBar.MinimumSize = new System.Drawing.Size(14, 9);
            this.volumeTrackBar.Name = "volumeTrackBar";
            this.volumeTrackBar.Size = new System.Drawing.Size(77, 9);
            this.volumeTrackBar.TabIndex = 4;
            this.volumeTrackBar.Value = 50D;
            this.volumeTrackBar.ValueChanged += new System.EventHandler(this.volumeTrackBar_ValueChanged);
            // 
            // muteOnButton
            // 
            this.muteOnButton.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.muteOnButton.BackColor = System.Drawing.Color.FromArgb(27, 29, 41);
            this.muteOnButton.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("muteOnButton.BackgroundImage")));
            this.muteOnButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.muteOnButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(1, 255, 255, 255);
            this.muteOnButton.FlatAppearance.BorderSize = 0;
            this.muteOnButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent;
            this.muteOnButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent;
            this.muteOnButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.muteOnButton.Font = new System.Drawing.Font("Trebuchet MS", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.muteOnButton.ForeColor = System.Drawing.Color.FromArgb(134, 153, 190);
            this.muteOnButton.Location = new System.Drawing.Point(614, 23);
            this.muteOnButton.Margin = new System.Windows.Forms.Padding(0);
            this.muteOnButton.Name = "muteOnButton";
            this.muteOnButton.Resource = "BTN_Mute_On";
            this.muteOnButton.Size = new System.Drawing.Size(25, 25);
            this.muteOnButton.TabIndex = 5;
            this.muteOnButton.UseVisualStyleBackColor = true;
            this.muteOnButton.Click += new System.EventHandler(this.muteOnButton_Click);
            // 
            // muteOffButton
            // 
            this.muteOffButton.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.muteOffButton.BackColor = System.Drawing.Color.FromArgb(27, 29, 41);
            this.muteOffButton.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("muteOffButton.BackgroundImage")));
            this.muteOffButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.muteOffButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(1, 255, 255, 255);
            this.muteOffButton.FlatAppearance.BorderSize = 0;
            this.muteOffButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent;
            this.muteOffButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent;
            this.muteOffButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.muteOffButton.Font = new System.Drawing.Font("Trebuchet MS", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.muteOffButton.ForeColor = System.Drawing.Color.FromArgb(134, 153, 190);
            this.muteOffButton.Location = new System.Drawing.Point(614, 23);
            this.muteOffButton.Margin = new System.Windows.Forms.Padding(0);
            this.muteOffButton.Name = "muteOffButton";
            this.muteOffButton.Resource = "BTN_Mute_Off";
            this.muteOffButton.Size = new System.Drawing.Size(25, 25);
            this.muteOffButton.TabIndex = 6;
            this.muteOffButton.UseVisualStyleBackColor = true;
            this.muteOffButton.Visible = false;
            this.muteOffButton.Click += new System.EventHandler(this.muteOffButton_Click);
            // 
            // pauseButton
            // 
            this.pauseButton.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.pauseButton.BackColor = System.Drawing.Color.FromArgb(27, 29, 41);
            this.pauseButton.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("pauseButton.BackgroundImage")));
            this.pauseButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.pauseButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(1, 255, 255, 255);
            this.pauseButton.FlatAppearance.BorderSize = 0;
            this.pauseButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent;
            this.pauseButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent;
            this.pauseButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.pauseButton.Font = new System.Drawing.Font("Trebuchet MS", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.pauseButton.ForeColor = System.Drawing.Color.FromArgb(134, 153, 190);
            this.pauseButton.Location = new System.Drawing.Point(456, 11);
            this.pauseButton.Margin = new System.Windows.Forms.Padding(0);
            this.pauseButton.Name = "pauseButton";
            this.pauseButton.Resource = "BTN_Pause";
            this.pauseButton.Size = new System.Drawing.Size(48, 50);
            this.pauseButton.TabIndex = 5;
            this.pauseButton.UseVisualStyleBackColor = true;
            this.pauseButton.Click += new System.EventHandler(this.pauseButton_Click);
            // 
            // fullScreenButton
            // 
            this.fullScreenButton.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.fullScreenButton.BackColor = System.Drawing.Color.FromArgb(27, 29, 41);
            this.fullScreenButton.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("fullScreenButton.BackgroundImage")));
            this.fullScreenButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.fullScreenButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(1, 255, 255, 255);
            this.fullScreenButton.FlatAppearance.BorderSize = 0;
            this.fullScreenButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent;
            this.fullScreenButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent;
            this.fullScreenButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.fullScreenButton.Font = new System.Drawing.Font("Trebuchet MS", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.fullScreenButton.ForeColor = System.Drawing.Color.FromArgb(134, 153, 190);
            this.fullScreenButton.Location = new System.Drawing.Point(397, 23);
            this.fullScreenButton.Margin = new System.Windows.Forms.Padding(0);
            this.fullScreenButton.Name = "fullScreenButton";
            this.fullScreenButton.Resource = "BTN_FullScreen";
            this.fullScreenButton.Size = new System.Drawing.Size(25, 25);
            this.fullScreenButton.TabIndex = 4;
            this.fullScreenButton.UseVisualStyleBackColor = true;
            this.fullScreenButton.Visible = false;
            // 
            // currentTimeLabel
            // 
            this.currentTimeLabel.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.currentTimeLabel.BackColor = System.Drawing.Color.FromArgb(18, 18, 18);
            this.currentTimeLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.currentTimeLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.currentTimeLabel.ForeColor = System.Drawing.Color.FromArgb(134, 153, 190);
            this.currentTimeLabel.Location = new System.Drawing.Point(504, 35);
            this.currentTimeLabel.Margin = new System.Windows.Forms.Padding(0);
            this.currentTimeLabel.Name = "currentTimeLabel";
            this.currentTimeLabel.Size = new System.Drawing.Size(49, 13);
            this.currentTimeLabel.TabIndex = 3;
            this.currentTimeLabel.Text = "00:00:00";
            // 
            // playButton
            // 
            this.playButton.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.playButton.BackColor = System.Drawing.Color.FromArgb(27, 29, 41);
            this.playButton.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("playButton.BackgroundImage")));
            this.playButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.playButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(1, 255, 255, 255);
            this.playButton.FlatAppearance.BorderSize = 0;
            this.playButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent;
            this.playButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent;
            this.playButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.playButton.Font = new System.Drawing.Font("Trebuchet MS", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.playButton.ForeColor = System.Drawing.Color.FromArgb(134, 153, 190);
            this.playButton.Location = new System.Drawing.Point(456, 11);
            this.playButton.Margin = new System.Windows.Forms.Padding(0);
            this.playButton.Name = "playButton";
            this.playButton.Resource = "BTN_Play";
            this.playButton.Size = new System.Drawing.Size(48, 50);
            this.playButton.TabIndex = 6;
            this.playButton.UseVisualStyleBackColor = true;
            this.playButton.Click += new System.EventHandler(this.playButton_Click);
            // 
            // leftPanelPictureBox
            // 
            this.leftPanelPictureBox.BackgroundImage = global::RaltaTec.Views.Media.Properties.Resources.PANEL_Left;
            this.leftPanelPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.leftPanelPictureBox.Location = new System.Drawing.Point(0, 0);
            this.leftPanelPictureBox.Name = "leftPanelPictureBox";
            this.leftPanelPictureBox.Size = new System.Drawing.Size(26, 69);
            this.leftPanelPictureBox.TabIndex = 8;
            this.leftPanelPictureBox.TabStop = false;
            // 
            // centerPanelPictureBox
            // 
            this.centerPanelPictureBox.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.centerPanelPictureBox.BackgroundImage = global::RaltaTec.Views.Media.Properties.Resources.PANEL_Center;
            this.centerPanelPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.centerPanelPictureBox.Location = new System.Drawing.Point(459, 0);
            this.centerPanelPictureBox.Name = "centerPanelPictureBox";
            this.centerPanelPictureBox.Size = new System.Drawing.Size(40, 69);
            this.centerPanelPictureBox.TabIndex = 7;
            this.centerPanelPictureBox.TabStop = false;
            // 
            // rightPanelPictureBox
            // 
            this.rightPanelPictureBox.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.rightPanelPictureBox.BackgroundImage = global::RaltaTec.Views.Media.Properties.Resources.PANEL_Right;
            this.rightPanelPictureBox.Location = new System.Drawing.Point(934, 0);
            this.rightPanelPictureBox.Name = "rightPanelPictureBox";
            this.rightPanelPictureBox.Size = new System.Drawing.Size(24, 69);
            this.rightPanelPictureBox.TabIndex = 12;
            this.rightPanelPictureBox.TabStop = false;
            // 
            // fillPanelPictureBox
            // 
            this.fillPanelPictureBox.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.fillPanelPictureBox.BackgroundImage = global::RaltaTec.Views.Media.Properties.Resources.PANEL_Fill;
            this.fillPanelPictureBox.Location = new System.Drawing.Point(25, 0);
            this.fillPanelPictureBox.Margin = new System.Windows.Forms.Padding(0);
            this.fillPanelPictureBox.Name = "fillPanelPictureBox";
            this.fillPanelPictureBox.Size = new System.Drawing.Size(933, 69);
            this.fillPanelPictureBox.TabIndex = 10;
            this.fillPanelPictureBox.TabStop = false;
            // 
            // FORM_Tooltip
            // 
            this.FORM_Tooltip.BackColor = System.Drawing.Color.FromArgb(134, 153, 190);
            this.FORM_Tooltip.ForeColor = System.Drawing.Color.FromArgb(73, 76, 99);
            // 
            // screen
            // 
            this.screen.BackColor = System.Drawing.Color.Black;
            this.screen.Dock = System.Windows.Forms.DockStyle.Fill;
            this.screen.Location = new System.Drawing.Point(0, 0);
            this.screen.Name = "screen";
            this.screen.Size = new System.Drawing.Size(958, 558);
            this.screen.TabIndex = 5;
            // 
            // timer1
            // 
            this.timer1.Enabled = true;
            this.timer1.Interval = 500;
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // backgroundWorker1
            // 
            this.backgroundWorker1.DoWork += new System.ComponentModel.DoWorkEventHandler(this.backgroundWorker1_DoWork);
            // 
            // PlayerView
            // 
            this.Appearance.BackColor = System.Drawing.Color.Black;
            this.Appearance.Options.UseBackColor = true;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.Controls.Add(this.screen);
            this.Controls.Add(this.commandPanel);
            this.Name = "PlayerView";
            this.commandPanel.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.leftPanelPictureBox)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.centerPanelPictureBox)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.rightPanelPictureBox)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.fillPanelPictureBox)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
