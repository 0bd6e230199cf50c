/*
 * Tests PdfView by calling its public commands and by reading its private fields through
 * reflection, then checking the page number, zoom, side panels, printed pages and exported files.
 * xUnit creates a new instance for each test, so each test gets a new form holding the view. Open
 * must come first, because every check reads the loaded document. Commands that open modal dialogs
 * run inside Answering. Its timer ticks inside the dialog's own message loop, records the dialog's
 * labels and answers the dialog, so the command can return.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraTab;
using O2S.Components.PDFView4NET;
using RaltaTec.Common;
using RaltaTec.Views.Pdf;
using Xunit;

namespace RaltaTec.Tests
{
	// The PDF viewer in demo mode on Three.pdf (pages "Alpha", "Bravo", "Charlie zebra ... another
	// zebra", bookmarks to pages 2 and 3) and One.pdf (one page, no bookmarks), shown in a window.
	public class PdfViewTests : IDisposable
	{
		/// <summary>
		/// The fixed client size gives the docked view a real on-screen size, which the pixel
		/// checks in HighlightedPixels depend on.
		/// </summary>
		readonly Form host = new Form { ClientSize = new Size(1000, 700) };
		readonly PdfView view = new PdfView { Dock = DockStyle.Fill };

		public PdfViewTests()
		{
			// The view is added and the form is shown before any test runs, so the view has a
			// handle and can render and receive messages.
			host.Controls.Add(view);
			host.Show();
		}

		public void Dispose() => host.Dispose();

		void Open(string name)
		{
			view.Open(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name));
			// Pumps the message loop once after loading so queued layout and paint work finishes
			// before the asserts read the view's state.
			Application.DoEvents();
		}

		/// <summary>
		/// Reads a private instance field of the view by name. A misspelt name makes GetField
		/// return null and the call then throws, so a renamed field fails the test loudly.
		/// </summary>
		T Field<T>(string name) => (T)typeof(PdfView).GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(view);

		PDFPageView PageView => Field<PDFPageView>("pdfPageView1");

		/// <summary>
		/// Walks the control tree depth first and yields every descendant, not only direct
		/// children, because dialogs and the view nest their buttons and boxes inside panels.
		/// </summary>
		static IEnumerable<Control> AllControls(Control parent)
		{
			foreach (Control child in parent.Controls)
			{
				yield return child;
				foreach (Control grandChild in AllControls(child)) yield return grandChild;
			}
		}

		// Runs the action while a timer answers every dialog it opens; returns the texts the dialogs showed.
		List<string> Answering(Action action, Action<Form> answer)
		{
			// Collects every label text seen on every tick, so a dialog left open across several
			// ticks contributes its texts more than once.
			var texts = new List<string>();
			// Forms left open before, such as another test's printing status, are not this action's.
			Form[] before = Application.OpenForms.Cast<Form>().ToArray();
			// A Windows Forms timer only ticks while a message loop runs, so the ticks happen
			// inside the modal loop that the action starts. Disposing it afterwards stops answers
			// leaking into later code.
			using (var timer = new Timer { Interval = 300 })
			{
				timer.Tick += (s, e) =>
				{
					// ToArray takes a copy of the list first, because answering a dialog closes it
					// and would otherwise change the collection while it is being enumerated.
					foreach (Form dialog in Application.OpenForms.Cast<Form>().Where(f => f != host).Except(before).ToArray())
					{
						texts.AddRange(AllControls(dialog).OfType<Label>().Select(l => l.Text));
						answer(dialog);
					}
				};
				timer.Start();
				action();
			}
			return texts;
		}

		/// <summary>
		/// Throws if no button has that exact caption, so a dialog with different wording fails the
		/// test instead of hanging it.
		/// </summary>
		static void Press(Form dialog, string button) => AllControls(dialog).OfType<Button>().First(b => b.Text == button).PerformClick();

		// How many pixels of the page view are highlighted.
		int HighlightedPixels()
		{
			// Renders the page view into a bitmap of its own size instead of reading the screen,
			// so covered or off-screen windows do not matter.
			using (var bitmap = new Bitmap(PageView.Width, PageView.Height))
			{
				PageView.DrawToBitmap(bitmap, new Rectangle(Point.Empty, bitmap.Size));
				int count = 0;
				// Samples every second pixel in both directions. The result is therefore about a
				// quarter of the true pixel count, which is enough for the zero versus non-zero
				// checks.
				for (int x = 0; x < bitmap.Width; x += 2)
					for (int y = 0; y < bitmap.Height; y += 2)
					{
						Color c = bitmap.GetPixel(x, y);
						// Counts a pixel as highlighted when it is bright in red and green and
						// lower in blue, that is yellowish. White page pixels fail the blue test.
						if (c.R > 200 && c.G > 200 && c.B < 160) count++;
					}
				return count;
			}
		}

		void Search(string text)
		{
			// Find shows the search bar, which must exist before Single can locate it. Single also
			// throws if a second search bar appears.
			view.Find();
			var searchbar = AllControls(view).OfType<DocumentSearchbar>().Single();
			searchbar.SearchText = text;
			// Clicks the bar's only button to start the search, then pumps messages so the page
			// change and the highlight are drawn.
			AllControls(searchbar).OfType<Button>().Single().PerformClick();
			Application.DoEvents();
		}

		[Fact]
		public void OpenShowsTheFirstPageThumbnailsAndBookmarksThatLeadToTheirPages()
		{
			Open("Three.pdf");

			// PageNumber is zero-based, so 0 is the first page.
			Assert.Equal(0, PageView.PageNumber);
			// One PictureBox per page in the thumbnail panel, so three for the three-page file.
			Assert.Equal(3, AllControls(Field<PDFPageThumbnailView>("pdfPageThumbnailView1")).OfType<PictureBox>().Count());
			Assert.True(Field<XtraTabPage>("bookmarksXtraTabPage").PageEnabled);
			TreeView bookmarks = Field<PDFBookmarksView>("pdfBookmarksView");
			Assert.Equal(new[] { "Second Chapter", "Third Chapter" }, bookmarks.Nodes.Cast<TreeNode>().Select(n => n.Text));

			// Raises the node click through TreeView's protected handler, since no public call
			// simulates a mouse click. Node 1, Third Chapter, must move the view to index 2, the
			// third page.
			typeof(TreeView).GetMethod("OnNodeMouseClick", BindingFlags.NonPublic | BindingFlags.Instance)
				.Invoke(bookmarks, new object[] { new TreeNodeMouseClickEventArgs(bookmarks.Nodes[1], MouseButtons.Left, 1, 0, 0) });
			Assert.Equal(2, PageView.PageNumber);
		}

		[Fact]
		public void BookmarksTabIsDisabledWithoutBookmarks()
		{
			Open("One.pdf");

			Assert.False(Field<XtraTabPage>("bookmarksXtraTabPage").PageEnabled);
		}

		[Fact]
		public void PagingCommandsChangeThePageShown()
		{
			Open("Three.pdf");

			view.NextPage();
			// Starting at 0, the sequence is Next to 1, Last to 2, Previous to 1 and First to 0.
			Assert.Equal(1, PageView.PageNumber);
			view.LastPage();
			Assert.Equal(2, PageView.PageNumber);
			view.PreviousPage();
			Assert.Equal(1, PageView.PageNumber);
			view.FirstPage();
			Assert.Equal(0, PageView.PageNumber);
		}

		[Fact]
		public void ZoomChangesAndResetRestoresTheZoom()
		{
			Open("Three.pdf");

			view.ZoomIn();
			// Each step changes the zoom by 25 percent: 100 to 125 on zoom in, then 125 to 100 to
			// 75 on two zoom outs. Reset returns to 100.
			Assert.Equal(125, PageView.Zoom);
			view.ZoomOut();
			view.ZoomOut();
			Assert.Equal(75, PageView.Zoom);
			view.ZoomReset();
			Assert.Equal(100, PageView.Zoom);
		}

		[Fact]
		public void FindShowsAWordOfPageThreeHighlighted()
		{
			Open("Three.pdf");

			Search("zebra");

			// The first hit of zebra is on the third page, index 2, so the search must jump there
			// and draw a highlight.
			Assert.Equal(2, PageView.PageNumber);
			Assert.True(HighlightedPixels() > 0);
		}

		[Fact]
		public void FindNextReachesTheSecondHitOnTheLastPageBeforeSayingNoMore()
		{
			Open("Three.pdf");
			Search("zebra");

			// The first FindNext reaches the second zebra on the same page without any dialog. The
			// second FindNext finds nothing further and shows the no-more message.
			Assert.Empty(Answering(view.FindNext, dialog => dialog.Close()));
			Assert.Equal(2, PageView.PageNumber);
			Assert.Contains("No more search results.", Answering(view.FindNext, dialog => dialog.Close()));
		}

		[Fact]
		public void AnEmptySearchTextFindsNothing()
		{
			Open("Three.pdf");

			// An empty search text still goes through the search path: it shows the no-more
			// message and leaves nothing highlighted.
			Assert.Contains("No more search results.", Answering(() => Search(""), dialog => dialog.Close()));
			Assert.Equal(0, HighlightedPixels());
		}

		[Fact]
		public void QuickPrintPrintsEveryPage()
		{
			Open("Three.pdf");
			int pages = 0;
			// Counts PrintPage events on the view's shared print document, one per printed page,
			// so three pages give three events.
			Field<PrintDocument>("printDocument").PrintPage += (s, e) => pages++;

			view.QuickPrint();

			Assert.Equal(3, pages);
		}

		[Fact]
		public void PrintPreviewShowsEveryPageOnPaperOfThePagesSize()
		{
			Open("Three.pdf");
			var papers = new List<Size>();
			// PaperSize is measured in hundredths of an inch, so 850 by 1100 means 8.5 by 11
			// inches on every page.
			Field<PrintDocument>("printDocument").PrintPage += (s, e) => papers.Add(new Size(e.PageSettings.PaperSize.Width, e.PageSettings.PaperSize.Height));

			// The preview window stays open until all three pages have been rendered, and is
			// closed on a later tick.
			Answering(view.PrintPreview, dialog => { if (papers.Count == 3) dialog.Close(); });

			Assert.Equal(Enumerable.Repeat(new Size(850, 1100), 3), papers);
		}

		// Print, Print Preview and Quick Print share one document, on which Mono's dialogs leave their print controllers.
		[Fact]
		public void PrintAndPrintPreviewEachDoTheirOwnJobInEitherOrder()
		{
			Open("Three.pdf");
			PrintDocument document = Field<PrintDocument>("printDocument");
			var previewed = new List<bool>();
			// Records, for each printed page, whether the controller active at that moment was a
			// preview controller. This lets the test tell real print runs from preview runs.
			document.PrintPage += (s, e) => previewed.Add(document.PrintController.IsPreview);

			// Presses OK only in the dialog titled Print. The three pages printed through it must
			// all be non-preview and must start with the first page's text.
			Assert.StartsWith("Alpha", PrintedPages.Words(() => Answering(view.Print, dialog => { if (dialog.Text == "Print") Press(dialog, "OK"); })));
			Answering(view.PrintPreview, dialog => { if (previewed.Count == 6) dialog.Close(); });
			// Three real pages from Print come first, then three preview pages. A preview
			// controller left behind by a dialog would wrongly turn later real prints into
			// previews.
			Assert.Equal(new[] { false, false, false, true, true, true }, previewed);
			Assert.StartsWith("Alpha", PrintedPages.Words(view.QuickPrint));
		}

		[Fact]
		public void ExportAsTextWritesEachPagesText()
		{
			Open("Three.pdf");
			// A new file name under the temp folder keeps test runs from reading each other's
			// output.
			string target = Path.Combine(Path.GetTempPath(), "raltatec-pdf-" + Guid.NewGuid().ToString("N") + ".txt");

			Answering(Field<BarButtonItem>("exportAsTextBarButtonItem").PerformClick, dialog =>
			{
				// The save dialog's name box starts with the text Document. Replacing it with the
				// full path makes Save write exactly where the test reads.
				AllControls(dialog).OfType<ComboBox>().First(c => c.Text == "Document").Text = target;
				Press(dialog, "Save");
			});

			string text = File.ReadAllText(target);
			Assert.Contains("Page 1:", text);
			Assert.Contains("Page 3:", text);
			Assert.Contains("Charlie zebra on page three,", text);
			// Page 2's word must come before the Page 3 heading, which shows that pages are
			// written in order.
			Assert.True(text.IndexOf("Bravo") < text.IndexOf("Page 3:"));
		}

		[Fact]
		public void ExportAsImagesWritesAPngPerPage()
		{
			Open("Three.pdf");
			string folder = Path.Combine(Path.GetTempPath(), "raltatec-pdf-" + Guid.NewGuid().ToString("N"));
			Directory.CreateDirectory(folder);
			// Presetting the folder browser's path means pressing OK in that dialog picks the test
			// folder.
			Field<FolderBrowserDialog>("folderBrowserDialog1").SelectedPath = folder;

			Answering(Field<BarButtonItem>("exportAsImagesBarButtonItem").PerformClick, dialog => Press(dialog, "OK"));

			// One PNG per page, named with the zero-based page index.
			Assert.Equal(new[] { "page0.png", "page1.png", "page2.png" }, Directory.GetFiles(folder).Select(Path.GetFileName).OrderBy(n => n));
			using (var image = Image.FromFile(Path.Combine(folder, "page2.png")))
				Assert.Equal(new Size(816, 1056), image.Size);
		}

		[Fact]
		public void DemoClickOnTheSecondThumbnailShowsTheNagScreenInstead()
		{
			Open("Three.pdf");
			var thumbnail = AllControls(Field<PDFPageThumbnailView>("pdfPageThumbnailView1")).OfType<PictureBox>().ElementAt(1);
			// OnClick is protected, so reflection is the way to raise the click that a user's
			// click would raise.
			MethodInfo onClick = typeof(Control).GetMethod("OnClick", BindingFlags.NonPublic | BindingFlags.Instance);

			List<string> shown = Answering(() => onClick.Invoke(thumbnail, new object[] { EventArgs.Empty }), dialog => dialog.Close());

			Assert.Contains("Register Now To View All Pages", shown);
			// The second thumbnail is blocked in demo mode, so the view stays on the first page
			// and shows the registration text instead.
			Assert.Equal(0, PageView.PageNumber);
		}
	}
}
