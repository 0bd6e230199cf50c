using System;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using RaltaTec.Common;
using RaltaTec.Views.Pdf;
using RaltaTec.Views.Picture;
using Xunit;

namespace RaltaTec.Tests
{
	// Share as the viewers run it: sign in to the stand-in Facebook server, upload, tell the result.
	public class ShareTests : IDisposable
	{
		static readonly string Data = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data");
		/// <summary>
		/// The tests never create this folder, and the refusal test expects it to be still missing
		/// at the end.
		/// </summary>
		readonly string folder = Path.Combine(Path.GetTempPath(), "raltatec-share-" + Guid.NewGuid().ToString("N"));
		readonly Form host = new Form { ClientSize = new Size(900, 600) };

		public ShareTests()
		{
			StandinServer.FacebookService.UploadFolder = folder;
			host.Show();
		}

		public void Dispose() => host.Dispose();

		T Show<T>(T view, string file) where T : Viewer
		{
			view.Dock = DockStyle.Fill;
			host.Controls.Add(view);
			view.Open(Path.Combine(Data, file));
			// Handles pending window messages before the test goes on.
			Application.DoEvents();
			return view;
		}

		// Runs the upload while a timer signs in as the user given and closes the result; returns the
		// texts of the messages shown.
		string[] Upload(Viewer view, string user)
		{
			var shown = new System.Collections.Generic.List<string>();
			using (var timer = new Timer { Interval = 300 })
			{
				timer.Tick += (s, e) =>
				{
					// Looks at every form but the host. A form with exactly two text boxes is the
					// sign-in; any other form is a message whose direct children's texts are kept
					// before it closes.
					foreach (Form form in Application.OpenForms.Cast<Form>().Where(f => f != host).ToArray())
					{
						TextBox[] boxes = form.Controls.OfType<TextBox>().ToArray();
						if (boxes.Length == 2)
						{
							boxes[0].Text = user;
							boxes[1].Text = "secret";
							((Button)form.AcceptButton).PerformClick();
						}
						else
						{
							shown.AddRange(form.Controls.Cast<Control>().Select(c => c.Text));
							form.Close();
						}
					}
				};
				timer.Start();
				view.UploadToFacebook();
			}
			return shown.ToArray();
		}

		[Fact]
		public void PdfSharesEveryPageAndLeavesNoTemporaryFiles()
		{
			using (new StandinServer.Server(8731))
			{
				PdfView view = Show(new PdfView(), "Three.pdf");
				Assert.True(view.SupportsFacebook);
				Upload(view, "user@example.com");
			}

			// Pages arrive numbered from 0, and the PDF view's temporary page file is gone
			// afterwards.
			Assert.Equal(new[] { "page0.png", "page1.png", "page2.png" }, Directory.GetFiles(folder).Select(Path.GetFileName).OrderBy(n => n));
			Assert.False(File.Exists(Path.Combine(Globals.GetFvpTempPath(), "page0.png")));
		}

		[Fact]
		public void PictureIsSharedAsAGreyJpegInDemo()
		{
			// The viewer opens a copy kept in its own folder, apart from the upload folder.
			string picture = Path.Combine(folder + "-picture", "Colours.png");
			Directory.CreateDirectory(Path.GetDirectoryName(picture));
			File.Copy(Path.Combine(Data, "pictures", "Colours.png"), picture);
			using (new StandinServer.Server(8731))
			{
				PictureView view = Show(new PictureView(), picture);
				Assert.True(view.SupportsFacebook);
				Upload(view, "user@example.com");
			}

			byte[] received = File.ReadAllBytes(Path.Combine(folder, "Colours.jpg"));
			Assert.Equal(new byte[] { 0xFF, 0xD8 }, received.Take(2));
			using (var image = new Bitmap(new MemoryStream(received)))
			{
				// This pixel is red in the source; in the grey upload its red and blue channels
				// differ by at most 8.
				Color red = image.GetPixel(5, 25);
				Assert.InRange(Math.Abs(red.R - red.B), 0, 8);
			}
		}

		[Fact]
		public void RefusedSignInOrNoServerShowsTheErrorAndUploadsNothing()
		{
			PdfView view = Show(new PdfView(), "One.pdf");
			using (new StandinServer.Server(8731))
			{
				// An empty user is refused while the server runs, and the second upload runs with
				// no server at all. Both show the error, and the upload folder never appears.
				Assert.Contains(Upload(view, ""), text => text.Contains("Facebook upload error."));
			}
			Assert.Contains(Upload(view, "user@example.com"), text => text.Contains("Facebook upload error."));
			Assert.False(Directory.Exists(folder));
		}
	}
}
