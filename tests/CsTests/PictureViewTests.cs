/*
 * Tests PictureView by opening copies of small test pictures, running its toolbar commands,
 * reading the editor's private bitmap and checking individual pixels. Each picture is copied into
 * its own temp folder, so saving and Save As never touch the originals. Mouse and key input go
 * straight to the canvas's protected handlers through reflection. Dialogs are answered by a timer
 * that must be started before the click that opens them, because the click blocks in the dialog's
 * modal loop. Because the view shows pictures in grey, most checks read a single grey level per
 * pixel.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using RaltaTec.Views.Picture;
using Xunit;

namespace RaltaTec.Tests
{
	// The picture viewer as the program shows it without a key: the editor shows the picture in grey.
	// Colours.* are 40x30: red with a lime square (0..9, 0..9) at the top left, blue on the right half.
	public class PictureViewTests
	{
		/// <summary>
		/// Expected grey levels for the lime, red and blue areas once the picture is shown in grey.
		/// The exact-match tests below use the PNG file.
		/// </summary>
		const int Lime = 150, Red = 76, Blue = 29;

		/// <summary>
		/// Copying to a fresh folder lets tests write, rotate and save freely. It also means a
		/// second picture opened in the same test does not share the first one's folder.
		/// </summary>
		static string CopyPicture(string name)
		{
			string folder = Path.Combine(Path.GetTempPath(), "raltatec-picture-" + Guid.NewGuid().ToString("N"));
			Directory.CreateDirectory(folder);
			string path = Path.Combine(folder, name);
			File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "pictures", name), path);
			return path;
		}

		static PictureView OpenView(string name)
		{
			var view = new PictureView();
			view.Open(CopyPicture(name));
			return view;
		}

		static readonly BindingFlags Hidden = BindingFlags.NonPublic | BindingFlags.Instance;

		/// <summary>
		/// The editor form, held in the view's paintForm field, owns the bitmap and the canvas. The
		/// helpers below all start from it.
		/// </summary>
		static Form Editor(PictureView view) => (Form)typeof(PictureView).GetField("paintForm", Hidden).GetValue(view);

		static Bitmap Picture(PictureView view)
		{
			Form editor = Editor(view);
			// Reads the editor's non-public Image property, which is the bitmap that edits change.
			return (Bitmap)editor.GetType().GetProperty("Image", Hidden).GetValue(editor);
		}

		/// <summary>
		/// The canvas is taken as the first child of the editor's first child. A change in the
		/// editor's layout would make this return a different control.
		/// </summary>
		static Control Canvas(PictureView view) => Editor(view).Controls[0].Controls[0];

		static IEnumerable<Control> AllControls(Control parent) =>
			parent.Controls.Cast<Control>().SelectMany(c => new[] { c }.Concat(AllControls(c)));

		// Clicks the bar item with the caption, as the user does.
		static void Click(PictureView view, string caption)
		{
			AllControls(view).OfType<ToolStrip>().SelectMany(s => s.Items.Cast<ToolStripItem>()).First(i => i.Text == caption).PerformClick();
		}

		/// <summary>
		/// Returns the first editor of the given type anywhere in the view, so each type is assumed
		/// to occur once on the parameters bar.
		/// </summary>
		static T Edit<T>(PictureView view) where T : BaseEdit => AllControls(view).OfType<T>().First();

		static void Mouse(Control canvas, string handler, Point p)
		{
			// Sends a left-button mouse event with one click straight to the canvas handler,
			// bypassing screen coordinates and zoom.
			typeof(Control).GetMethod(handler, Hidden).Invoke(canvas, new object[] { new MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0) });
		}

		static void Drag(PictureView view, Point from, Point to)
		{
			Control canvas = Canvas(view);
			// A press, one move to the end point and a release is enough for the tools tested here
			// to read a drag from start to end.
			Mouse(canvas, "OnMouseDown", from);
			Mouse(canvas, "OnMouseMove", to);
			Mouse(canvas, "OnMouseUp", to);
		}

		static int Grey(PictureView view, int x, int y)
		{
			Color c = Picture(view).GetPixel(x, y);
			// Fails the test unless the pixel is exactly grey, then returns its level.
			Assert.True(c.R == c.G && c.G == c.B, "grey at " + x + "," + y + ": " + c);
			return c.R;
		}

		// Answers the next dialog: sets its number fields in order and presses OK.
		static void AnswerValues(params int[] values)
		{
			// The timer disposes itself on the first tick that finds a modal form, so it answers
			// exactly one dialog. Ticks before the dialog appears do nothing.
			var timer = new System.Windows.Forms.Timer { Interval = 200 };
			timer.Tick += (s, e) =>
			{
				Form dialog = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Modal);
				if (dialog == null) return;
				timer.Dispose();
				var fields = dialog.Controls.OfType<NumericUpDown>().ToArray();
				// Fills the first values.Length number fields in the order they were added to the
				// dialog. With no values, as in the print test, it only presses OK.
				for (int i = 0; i < values.Length; i++) fields[i].Value = values[i];
				dialog.Controls.OfType<Button>().First(b => b.Text == "OK").PerformClick();
			};
			timer.Start();
		}

		[Theory]
		[InlineData("Colours.png")]
		[InlineData("Colours.jpg")]
		[InlineData("Colours.gif")]
		[InlineData("Colours.bmp")]
		[InlineData("Colours.tif")]
		public void DemoOpenShowsThePictureInGrey(string name)
		{
			using (PictureView view = OpenView(name))
			{
				Assert.Equal(new Size(40, 30), Picture(view).Size);
				// Allows 6 levels either way around each expected grey, because the theory covers
				// every format, JPEG included. The PNG tests further down compare exactly.
				Assert.InRange(Grey(view, 4, 4), Lime - 6, Lime + 6);
				Assert.InRange(Grey(view, 10, 20), Red - 6, Red + 6);
				Assert.InRange(Grey(view, 30, 20), Blue - 6, Blue + 6);
				// Opening a file must not leave anything to undo.
				Assert.False(view.CanUndo);
			}
		}

		[Fact]
		public void RotateAndFlipMoveThePixels()
		{
			using (PictureView view = OpenView("Colours.png"))
			{
				// Rotating 40x30 clockwise gives 30x40, and a pixel (x, y) moves to (29-y, x). The
				// lime square at 0..9 therefore lands at x 20..29, y 0..9, which includes (25, 5).
				Click(view, "Rotate CW 90°");
				Assert.Equal(new Size(30, 40), Picture(view).Size);
				Assert.Equal(Lime, Grey(view, 25, 5));
				Click(view, "Flip Horizontal");
				// A horizontal flip maps x to 29-x, which brings the square back to x 0..9. The
				// vertical flip then maps y to 39-y, giving y 30..39.
				Assert.Equal(Lime, Grey(view, 5, 5));
				Click(view, "Flip Vertical");
				Assert.Equal(Lime, Grey(view, 5, 35));
				Click(view, "Rotate CCW 90°");
				Assert.Equal(new Size(40, 30), Picture(view).Size);
				// Rotating back counter-clockwise maps (x, y) to (y, 29-x) in a 40x30 picture, so
				// the square ends at x 30..39, y 20..29, which includes (35, 25).
				Assert.Equal(Lime, Grey(view, 35, 25));
			}
		}

		[Fact]
		public void ImageSizeScalesAndCanvasSizeAddsWhiteAround()
		{
			using (PictureView view = OpenView("Colours.png"))
			{
				// Answer values are queued before the click that opens the dialog. Halving the
				// size to 20x15 shrinks the lime square to 0..4.
				AnswerValues(20, 15);
				Click(view, "Image Size");
				Assert.Equal(new Size(20, 15), Picture(view).Size);
				Assert.Equal(Lime, Grey(view, 2, 2));

				AnswerValues(30, 25);
				Click(view, "Canvas Size");
				Assert.Equal(new Size(30, 25), Picture(view).Size);
				// Canvas Size adds white margins. (1, 1) falls in a margin, while (7, 7) is still
				// inside the square, as it would be with the 20x15 picture centred at offset 5.
				Assert.Equal(255, Grey(view, 1, 1));
				Assert.Equal(Lime, Grey(view, 7, 7));
			}
		}

		[Fact]
		public void EffectsChangeThePixels()
		{
			using (PictureView view = OpenView("Colours.png"))
			{
				Click(view, "Invert Colors");
				Assert.Equal(255 - Lime, Grey(view, 4, 4));
				Click(view, "Blur");
				int edge = Grey(view, 19, 20);
				// After inverting, red becomes 179 and blue 226. A pixel just left of the halfway
				// line, after blurring, must lie strictly between them.
				Assert.InRange(edge, 255 - Red + 1, 255 - Blue - 1);
				Click(view, "Sepia");
				Color sepia = Picture(view).GetPixel(4, 4);
				// Sepia gives a warm tone, with red above green and green above blue. Desaturate
				// must then make the same pixel grey again, which Grey asserts.
				Assert.True(sepia.R > sepia.G && sepia.G > sepia.B);
				Click(view, "Desaturate");
				Grey(view, 4, 4);
			}
		}

		[Fact]
		public void SelectedRectangleIsCroppedTo()
		{
			using (PictureView view = OpenView("Colours.png"))
			{
				// The selection covers x 25..35 and y 5..15, entirely inside the blue right half,
				// so the 10x10 crop is blue throughout.
				Drag(view, new Point(25, 5), new Point(35, 15));
				Click(view, "Crop to Selection");

				Assert.Equal(new Size(10, 10), Picture(view).Size);
				Assert.Equal(Blue, Grey(view, 5, 5));
			}
		}

		[Fact]
		public void LineAndRectangleTakeTheWidthAndColourOfTheParametersBar()
		{
			using (PictureView view = OpenView("Colours.png"))
			{
				// The parameters bar's width and colour must be set before the tool is chosen and
				// used.
				Edit<SpinEdit>(view).EditValue = 5m;
				Edit<ColorEdit>(view).EditValue = Color.Yellow;
				Click(view, "Line");
				Drag(view, new Point(0, 15), new Point(39, 15));
				Click(view, "Rectangle");
				Drag(view, new Point(5, 5), new Point(34, 24));

				Bitmap picture = Picture(view);
				// A 5-pixel pen along y=15 covers y 13..17, so y=13 is yellow and y=11 is not.
				Assert.Equal(Color.Yellow.ToArgb(), picture.GetPixel(20, 13).ToArgb());
				Assert.NotEqual(Color.Yellow.ToArgb(), picture.GetPixel(20, 11).ToArgb());
				// The rectangle's left edge at x=5 is drawn with the same pen, so (6, 20) is on
				// it. (12, 20) is inside the rectangle and must not be filled.
				Assert.Equal(Color.Yellow.ToArgb(), picture.GetPixel(6, 20).ToArgb());
				Assert.NotEqual(Color.Yellow.ToArgb(), picture.GetPixel(12, 20).ToArgb());
			}
		}

		/// <summary>
		/// Draws the text II in yellow at size 20 at the canvas origin, then counts yellow pixels
		/// over all 1200 pixels of the picture. Index i maps to (i mod 40, i / 40).
		/// </summary>
		static int TypedInk(bool bold)
		{
			using (PictureView view = OpenView("Colours.png"))
			{
				Edit<ColorEdit>(view).EditValue = Color.Yellow;
				// The font-size box is the ComboBoxEdit that is not a FontEdit. FontEdit derives
				// from ComboBoxEdit, so it has to be excluded.
				AllControls(view).OfType<ComboBoxEdit>().First(e => !(e is FontEdit)).EditValue = "20";
				if (bold) Click(view, "Bold");
				Click(view, "Text");
				Mouse(Canvas(view), "OnMouseDown", new Point(0, 0));
				foreach (char c in "II")
					typeof(Control).GetMethod("OnKeyPress", Hidden).Invoke(Canvas(view), new object[] { new KeyPressEventArgs(c) });

				Bitmap picture = Picture(view);
				// The blue threshold of 100 keeps lime and the greyed colours out of the count, so
				// only the drawn text counts.
				var ink = Enumerable.Range(0, 40 * 30).Select(i => picture.GetPixel(i % 40, i / 40)).Where(c => c.R > 200 && c.G > 200 && c.B < 100).ToList();
				// Typing text must record an undo step.
				Assert.True(view.CanUndo);
				return ink.Count;
			}
		}

		[Fact]
		public void TypedTextIsDrawnWithTheFontSizeAndBoldOfTheParametersBar()
		{
			int regular = TypedInk(false);
			// Regular text must leave a plausible amount of ink, and bold text more of it.
			Assert.InRange(regular, 20, 600);
			Assert.True(TypedInk(true) > regular);
		}

		[Fact]
		public void FontSizeBoxKeepsTheSizeWhenEmptiedOrZero()
		{
			using (PictureView view = OpenView("Colours.png"))
			{
				ComboBoxEdit size = AllControls(view).OfType<ComboBoxEdit>().First(e => !(e is FontEdit));
				size.EditValue = "20";
				size.EditValue = "";
				// Emptying the box or entering 0 must not replace the last valid size of 20.
				size.EditValue = "0";

				Form editor = Editor(view);
				Assert.Equal(20f, editor.GetType().GetProperty("EnvironmentFontSize").GetValue(editor));
			}
		}

		[Fact]
		public void PasteDrawsTheCopiedSelectionIntoAnotherPicture()
		{
			using (PictureView source = OpenView("Colours.png"))
			using (PictureView target = OpenView("Colours.gif"))
			{
				// Selects the lime corner of the source picture and copies it. The target is
				// inverted first, so pasted pixels can be told apart from its own.
				Drag(source, new Point(0, 0), new Point(10, 10));
				source.Copy();
				Click(target, "Invert Colors");
				target.Paste();

				Assert.Equal(Lime, Grey(target, 5, 5));
				// (15, 15) lies outside the pasted 10x10 area, so it keeps the inverted red.
				Assert.Equal(255 - Red, Grey(target, 15, 15));
			}
		}

		[Fact]
		public void ZoomScalesTheCanvasAndResetShowsActualSize()
		{
			using (PictureView view = OpenView("Colours.png"))
			{
				view.ZoomIn();
				view.ZoomIn();
				// Each zoom step adds or removes 50 percent: two zoom ins take 40x30 to 80x60, one
				// zoom out gives 60x45, and reset returns to actual size.
				Assert.Equal(new Size(80, 60), Canvas(view).Size);
				view.ZoomOut();
				Assert.Equal(new Size(60, 45), Canvas(view).Size);
				view.ZoomReset();
				Assert.Equal(new Size(40, 30), Canvas(view).Size);
			}
		}

		static int CompletedPrintJobs()
		{
			// lpstat with -W completed -o lists the completed print jobs, one per line. The count
			// of non-empty lines serves as a job count to compare before and after printing.
			var info = new ProcessStartInfo("lpstat", "-W completed -o") { RedirectStandardOutput = true, UseShellExecute = false };
			using (Process lpstat = Process.Start(info))
			{
				string jobs = lpstat.StandardOutput.ReadToEnd();
				lpstat.WaitForExit();
				return jobs.Split('\n').Count(line => line.Trim().Length > 0);
			}
		}

		[Fact]
		public void PrintSendsThePictureToTheChosenPrinter()
		{
			using (PictureView view = OpenView("Colours.png"))
			{
				int before = CompletedPrintJobs();
				// With no values the timer just presses OK in the print dialog.
				AnswerValues();
				view.Print();
				// Polls up to 60 times, 250 ms apart, which is about 15 seconds, for the spooler
				// to report a new completed job.
				for (int i = 0; i < 60 && CompletedPrintJobs() == before; i++) Thread.Sleep(250);

				Assert.True(CompletedPrintJobs() > before);
			}
		}

		[Fact]
		public void SaveWritesTheChangeAndSaveAsAnotherFormatMovesTheView()
		{
			using (PictureView view = OpenView("Colours.png"))
			{
				Click(view, "Rotate CW 90°");
				view.Save();
				// The saved file must hold the rotated 30x40 picture, which shows that Save wrote
				// the current bitmap and not the original.
				using (var saved = new Bitmap(view.OpenFilePath))
					Assert.Equal(new Size(30, 40), saved.Size);

				string target = Path.Combine(Path.GetDirectoryName(view.OpenFilePath), "Copy.bmp");
				bool changed = false;
				view.FileNameChanged += (s, e) => changed = true;
				AnswerSaveDialog(target);
				view.SaveAs();

				Assert.True(changed);
				Assert.Equal(target, view.OpenFilePath);
				// A BMP file begins with the two bytes BM. This shows the format follows the new
				// extension and not the original PNG.
				Assert.Equal("BM", new string(File.ReadAllBytes(target).Take(2).Select(b => (char)b).ToArray()));
			}
		}

		// Types the path into the save dialog's name box and presses Save.
		static void AnswerSaveDialog(string path)
		{
			var timer = new System.Windows.Forms.Timer { Interval = 200 };
			timer.Tick += (s, e) =>
			{
				// Like AnswerValues, the timer handles only the first modal form and then disposes
				// itself.
				Form dialog = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Modal);
				if (dialog == null) return;
				timer.Dispose();
				var controls = AllControls(dialog).ToList();
				// The name box starts with the text Colours, which is how it is found. The full
				// path replaces it.
				controls.OfType<ComboBox>().First(c => c.Text == "Colours").Text = path;
				controls.OfType<Button>().First(b => b.Text == "Save").PerformClick();
			};
			timer.Start();
		}
	}
}
