/*
 * Drives the slide viewer inside a shown form against copies of test presentations in a temporary
 * folder, and checks thumbnails, the shown slide, edits, saving, export, clipboard and sharing. A
 * method that opens a modal dialog blocks until the dialog closes. Each test therefore queues its
 * answers with Answer before it makes the call, and the timer then runs inside the dialog's own
 * loop.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using UniversalFileOpener.Views.Pptx;
using Xunit;

namespace RaltaTec.Tests
{
	// The PowerPoint viewer as the program shows it without a key: demo licence, a presentation of
	// three slides titled Alpha, Beta and Gamma.
	public class PptViewTests : IDisposable
	{
		// Opens the viewer's protected parts to the tests.
		class TestPptView : PptView
		{
			public ListView List => listView1;
			public ImageList Thumbnails => imageList1;
			public ImageZoom.ImageZoom Zoom => imageZoom1;
			/// <summary>
			/// Sets the focus as well as showing the slide, so both point at the same item.
			/// </summary>
			public void Select(int index)
			{
				listView1.FocusedItem = listView1.Items[index];
				ViewSlide(listView1.Items[index]);
			}
			public void StartDialogsIn(string folder) =>
				openFileDialog1.InitialDirectory = saveFileDialog1.InitialDirectory = saveFileDialog2.InitialDirectory = folder;
			public void Delete() => DeleteSlide();
			public void Export() => ExportSlide();
		}

		/// <summary>
		/// xUnit builds a new instance for each test, so every test gets its own folder; the "N"
		/// format gives the GUID's 32 hex digits with no hyphens.
		/// </summary>
		readonly string folder = Path.Combine(Path.GetTempPath(), "raltatec-ppt-" + Guid.NewGuid().ToString("N"));
		readonly Form host = new Form { ClientSize = new Size(900, 600) };
		readonly TestPptView view = new TestPptView { Dock = DockStyle.Fill };

		public PptViewTests()
		{
			Directory.CreateDirectory(folder);
			// The file dialogs would otherwise start where the last one was left.
			view.StartDialogsIn(folder);
			// Showing the form creates the window handles and lays out the docked view, which the
			// list and zoom checks rely on.
			host.Controls.Add(view);
			host.Show();
		}

		public void Dispose()
		{
			// Disposing the host also disposes the view it contains.
			host.Dispose();
		}

		/// <summary>
		/// Tests change files, so they work on a copy of the data file that sits beside the test
		/// assembly; File.Copy throws if the same name is copied twice in one test.
		/// </summary>
		string Copy(string name)
		{
			string path = Path.Combine(folder, name);
			File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name), path);
			return path;
		}

		/// <summary>
		/// Counts pixels with brightness below 0.5 and leaves out a 4-pixel margin on every side. A
		/// 40 by 30 image scans x 4 to 35 and y 4 to 25, which is 704 pixels. A blank thumbnail
		/// gives 0.
		/// </summary>
		static int DarkPixels(Image image)
		{
			Bitmap bitmap = new Bitmap(image);
			int dark = 0;
			for (int x = 4; x < bitmap.Width - 4; x++)
				for (int y = 4; y < bitmap.Height - 4; y++)
					if (bitmap.GetPixel(x, y).GetBrightness() < 0.5f) dark++;
			return dark;
		}

		/// <summary>
		/// Encoding both images as BMP makes images of equal size and pixels give equal arrays,
		/// which Assert.Equal compares element by element.
		/// </summary>
		static byte[] Pixels(Image image)
		{
			using (MemoryStream stream = new MemoryStream())
			{
				image.Save(stream, ImageFormat.Bmp);
				return stream.ToArray();
			}
		}

		// A modal dialog runs its own loop; a timer inside it hands each open form to the steps in turn.
		static void Answer(params Func<Form, bool>[] steps)
		{
			// Each tick tries the front step on every visible modal form. A step returns false
			// while the form is not the one it wants, and it is tried again on the next tick. The
			// forms are copied to an array first because closing one changes OpenForms.
			Queue<Func<Form, bool>> pending = new Queue<Func<Form, bool>>(steps);
			var timer = new Timer { Interval = 200 };
			timer.Tick += (s, e) =>
			{
				foreach (Form form in Application.OpenForms.Cast<Form>().ToArray())
					if (pending.Count > 0 && form.Visible && form.Modal && pending.Peek()(form)) pending.Dequeue();
				if (pending.Count == 0) timer.Dispose();
			};
			timer.Start();
		}

		// Types the path into a file dialog's name box and presses Open or Save.
		static Func<Form, bool> FileDialog(string path)
		{
			return form =>
			{
				List<Control> controls = AllControls(form).ToList();
				// The name box is the dialog's drop-down combo box; the button text is matched
				// with the mnemonic ampersand removed, so "&Open" also counts.
				ComboBox name = controls.OfType<ComboBox>().FirstOrDefault(c => c.DropDownStyle == ComboBoxStyle.DropDown);
				Button accept = controls.OfType<Button>().FirstOrDefault(b => b.Text.Replace("&", "") == "Open" || b.Text.Replace("&", "") == "Save");
				// Returning false leaves the step queued until the dialog has built its controls.
				if (name == null || accept == null) return false;
				name.Text = path;
				accept.PerformClick();
				return true;
			};
		}

		static bool Close(Form form)
		{
			form.Close();
			return true;
		}

		static IEnumerable<Control> AllControls(Control parent)
		{
			foreach (Control child in parent.Controls)
			{
				yield return child;
				foreach (Control grandChild in AllControls(child)) yield return grandChild;
			}
		}

		/// <summary>
		/// Writes a 40 by 30 red PNG for AddSlide to take in.
		/// </summary>
		string Picture()
		{
			string path = Path.Combine(folder, "red.png");
			using (Bitmap bitmap = new Bitmap(40, 30))
			{
				using (Graphics graphics = Graphics.FromImage(bitmap)) graphics.Clear(Color.Red);
				bitmap.Save(path, ImageFormat.Png);
			}
			return path;
		}

		[Fact]
		public void DemoOpenShowsOnlyTheFirstThumbnailAndTheFirstSlide()
		{
			view.Open(Copy("Slides.ppt"));

			Assert.Equal(3, view.List.Items.Count);
			Assert.Equal(3, view.Thumbnails.Images.Count);
			// In the demo only the first thumbnail is drawn; the other two stay blank.
			Assert.True(DarkPixels(view.Thumbnails.Images[0]) > 0);
			Assert.Equal(0, DarkPixels(view.Thumbnails.Images[1]));
			Assert.Equal(0, DarkPixels(view.Thumbnails.Images[2]));
			Assert.True(DarkPixels(view.Zoom.Image) > 0);
		}

		[Fact]
		public void DemoSelectingSlide2ShowsTheNagScreenAndKeepsSlide1()
		{
			view.Open(Copy("Show.pps"));
			byte[] first = Pixels(view.Zoom.Image);
			string title = null;
			// Queued before Select, which blocks in the nag screen until this step closes it.
			Answer(form =>
			{
				title = AllControls(form).OfType<Label>().First().Text;
				return Close(form);
			});

			view.Select(1);

			Assert.Equal("Register Now To View All PowerPoint Slides", title);
			Assert.Equal(first, Pixels(view.Zoom.Image));
			Assert.EndsWith("to view all slides.", view.DemoBarText);
		}

		[Fact]
		public void AddDeleteAndExportSlides()
		{
			view.Open(Copy("Slides.ppt"));
			string export = Path.Combine(folder, "slide.png");

			// AddSlide asks for a picture through the open dialog, so 3 slides become 4.
			Answer(FileDialog(Picture()));
			view.AddSlide();
			Assert.Equal(4, view.List.Items.Count);

			view.List.FocusedItem = view.List.Items[1];
			// The slide that takes the focus is shown next: the nag screen in the demo.
			Answer(Close);
			view.Delete();
			Assert.Equal(3, view.List.Items.Count);
			// After slide 2 is removed, the image indexes are numbered again from 0.
			Assert.Equal(new[] { 0, 1, 2 }, view.List.Items.Cast<ListViewItem>().Select(item => item.ImageIndex));

			view.List.FocusedItem = view.List.Items[0];
			Answer(FileDialog(export));
			view.Export();
			using (Image image = Image.FromFile(export))
				Assert.Equal(view.Zoom.Image.Size, image.Size);
		}

		[Fact]
		public void CopyPutsTheShownSlideOnTheClipboardAndZoomResetFitsIt()
		{
			view.Open(Copy("Slides.ppt"));
			// Mono's clipboard offers the image but does not hand it back within the process.
			Clipboard.SetText("before");
			Assert.False(Clipboard.ContainsImage());
			view.Copy();
			Assert.True(Clipboard.ContainsImage());

			// From 400 percent, ZoomReset must make the scaled width match the control's client
			// width: an image 720 wide in a 900-pixel control needs a factor of 125.
			view.Zoom.ZoomFactor = 400;
			view.ZoomReset();
			Assert.Equal(view.Zoom.ClientSize.Width, view.Zoom.Image.Width * view.Zoom.ZoomFactor / 100, 0);
		}

		[Fact]
		public void SaveKeepsAddedAndDeletedSlidesAndSaveAsFollowsTheNewName()
		{
			string path = Copy("Slides.ppt");
			view.Open(path);
			Answer(FileDialog(Picture()));
			view.AddSlide();
			view.List.FocusedItem = view.List.Items[1];
			Answer(Close);
			view.Delete();
			view.Save();

			// GetSlideByPosition counts from 1. With Beta deleted, Gamma moves from position 3 to
			// 2, and the red picture added last sits at 3.
			var original = new Aspose.Slides.Presentation(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Slides.ppt"));
			var saved = new Aspose.Slides.Presentation(path);
			Assert.Equal(3, saved.Slides.Count);
			Assert.Equal(Pixels(original.GetSlideByPosition(3).GetThumbnail(0.2f, 0.2f)), Pixels(saved.GetSlideByPosition(2).GetThumbnail(0.2f, 0.2f)));
			Assert.Equal(Color.Red.ToArgb(), new Bitmap(saved.GetSlideByPosition(3).GetThumbnail(0.2f, 0.2f)).GetPixel(50, 30).ToArgb());

			string target = Path.Combine(folder, "Renamed.ppt");
			string changedTo = null;
			// The handler reads OpenFilePath when the event fires, so it records the name the view
			// holds after the change.
			view.FileNameChanged += (s, e) => changedTo = view.OpenFilePath;
			Answer(FileDialog(target));
			view.SaveAs();
			Assert.Equal(target, changedTo);
			Assert.Equal(3, new Aspose.Slides.Presentation(target).Slides.Count);
		}

		[Fact]
		public void ShareSendsEverySlideAndLeavesTheListAsItWas()
		{
			string received = Path.Combine(folder, "received");
			Directory.CreateDirectory(received);
			StandinServer.FacebookService.UploadFolder = received;
			view.Open(Copy("Slides.ppt"));
			view.List.FocusedItem = view.List.Items[0];
			using (new StandinServer.Server(8731))
			{
				// The first step signs in on the form that has exactly two text boxes; the second
				// closes the result message.
				Answer(form =>
				{
					TextBox[] boxes = AllControls(form).OfType<TextBox>().ToArray();
					if (boxes.Length != 2) return false;
					boxes[0].Text = "user@example.com";
					boxes[1].Text = "secret";
					form.AcceptButton.PerformClick();
					return true;
				}, Close);
				view.UploadToFacebook();
			}

			// Each of the three slides arrives as its own PNG, numbered from 1.
			Assert.Equal(new[] { "page1.png", "page2.png", "page3.png" }, Directory.GetFiles(received).Select(Path.GetFileName).OrderBy(name => name));
			Assert.Equal(3, view.List.Items.Count);
		}
	}
}
