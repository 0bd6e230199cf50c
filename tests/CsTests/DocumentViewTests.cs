/*
 * Hosts the message and WordPerfect viewers in real forms, opens sample files from the data folder
 * beside the test assembly, and checks text, formatting, find, copy, zoom and print preview. Host
 * forms are kept in windows so Dispose frees them and Answer can tell them from dialogs; Answer's
 * timer runs inside the modal loops that the viewers' commands start.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using RaltaTec.Views.Document;
using RaltaTec.Views.Message;
using RaltaTec.Views.Wpd;
using Xunit;

namespace RaltaTec.Tests
{
	// The Outlook message and WordPerfect viewers, each shown in a window as the program shows it.
	public class DocumentViewTests : IDisposable
	{
		/// <summary>
		/// Every host form Open creates; Dispose frees them after each test and Answer never
		/// touches them.
		/// </summary>
		readonly List<Form> windows = new List<Form>();

		public void Dispose()
		{
			windows.ForEach(window => window.Dispose());
		}

		static string Data(string name)
		{
			return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name);
		}

		T Open<T>(T view, string name) where T : DocumentView
		{
			var window = new Form();
			windows.Add(window);
			view.Dock = DockStyle.Fill;
			window.Controls.Add(view);
			window.Show();
			// The view is docked into a shown window before Open, and DoEvents then lets queued
			// messages run before the test reads the editor.
			view.Open(Data(name));
			Application.DoEvents();
			return view;
		}

		static RichTextBox Editor(DocumentView view)
		{
			// Single throws unless the view holds exactly one RichTextBox among its direct
			// children.
			return view.Controls.OfType<RichTextBox>().Single();
		}

		// Runs the action while a timer inside its modal loops types the answer into each dialog that
		// asks for text and closes every other dialog; returns the dialogs shown.
		List<Form> Answer(Action action, string answer = null)
		{
			var shown = new List<Form>();
			// Forms left open before, such as another test's printing status, are not this action's.
			Form[] before = Application.OpenForms.Cast<Form>().ToArray();
			using (var timer = new Timer { Interval = 200 })
			{
				timer.Tick += (s, e) =>
				{
					foreach (Form dialog in Application.OpenForms.Cast<Form>().Except(windows).Except(before).ToArray())
					{
						shown.Add(dialog);
						TextBox text = dialog.Controls.OfType<TextBox>().FirstOrDefault();
						if (text != null) text.Text = answer;
						// A dialog with a text box gets the answer and OK; any other dialog, such
						// as a message, is cancelled.
						dialog.DialogResult = text != null ? DialogResult.OK : DialogResult.Cancel;
						dialog.Close();
					}
				};
				timer.Start();
				// The timer starts first because the action can block in its dialog's modal loop
				// until a tick closes it.
				action();
			}
			return shown;
		}

		[Fact]
		public void MessagesShowTheirOwnFormattedBodiesReadOnly()
		{
			MessageView minutes = Open(new MessageView(), "Minutes.msg");
			MessageView invoice = Open(new MessageView(), "Invoice.msg");

			Assert.Equal("Minutes of the meeting.\nBudget approved.", Editor(minutes).Text.Trim());
			Assert.Equal("Invoice 2041 is due.\nPlease pay.", Editor(invoice).Text.Trim());
			// Characters 15 to 21 of "Minutes of the meeting." are "meeting".
			Editor(minutes).Select(15, 7);
			Assert.True(Editor(minutes).SelectionFont.Bold);
			Editor(invoice).Select(0, 12);
			Assert.True(Editor(invoice).SelectionFont.Underline);
			Assert.True(Editor(minutes).ReadOnly);
			Assert.False(minutes.SupportsSave || minutes.SupportsSaveAs);
		}

		[Fact]
		public void FindSelectsTheWordOrSaysItIsMissing()
		{
			MessageView view = Open(new MessageView(), "Minutes.msg");

			// Find shows one dialog asking for text; FindNext reuses "Budget" and shows one
			// dialog; "Invoice" is not in the minutes, so its prompt is followed by a second
			// dialog.
			Assert.Single(Answer(view.Find, "Budget"));
			Assert.Equal("Budget", Editor(view).SelectedText);
			Assert.Single(Answer(view.FindNext));
			Assert.Equal(2, Answer(view.Find, "Invoice").Count);
		}

		[Fact]
		public void CopyZoomAndPrintPreviewWork()
		{
			MessageView view = Open(new MessageView(), "Minutes.msg");
			Editor(view).Select(15, 7);
			view.Copy();
			Assert.Equal("meeting", Clipboard.GetText());

			float size = Editor(view).SelectionFont.Size;
			view.ZoomIn();
			view.ZoomIn();
			Editor(view).Select(15, 7);
			// Two steps of 10% from 12 points, in whole half points.
			Assert.Equal(14f, Editor(view).SelectionFont.Size);
			Assert.True(Editor(view).SelectionFont.Bold);
			view.ZoomReset();
			Editor(view).Select(15, 7);
			Assert.Equal(size, Editor(view).SelectionFont.Size);

			Assert.NotEmpty(Answer(view.PrintPreview).OfType<PrintPreviewDialog>());
		}

		[Fact]
		public void WordPerfectFileShowsFormattedOnceThePluginIsInstalled()
		{
			string plugin = Path.Combine(Application.StartupPath, "Wpd");
			Directory.CreateDirectory(plugin);
			// Copies the plug-in files from PluginFolders/Wpd into a Wpd folder beside the
			// program; the finally deletes that folder even if Open throws.
			foreach (string file in Directory.GetFiles(Path.Combine(Application.StartupPath, "..", "PluginFolders", "Wpd")))
				File.Copy(file, Path.Combine(plugin, Path.GetFileName(file)), true);
			// The viewer writes its HTML into the local application data folder, which Windows always has.
			string html = Path.Combine(Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)).FullName, "RaltaTec.Wpd.html");

			// Declared outside the try so the assertions run after the plug-in folder is gone, on
			// what Open already loaded.
			WpdView view;
			try
			{
				view = Open(new WpdView(), "Report.wpd");
			}
			finally
			{
				Directory.Delete(plugin, true);
			}

			Assert.Equal("Quarterly Report\nSales rose in every region this quarter.\nThe new office opens in May.", Editor(view).Text.Trim());
			Editor(view).Select(0, 9);
			Assert.True(Editor(view).SelectionFont.Bold);
			// Compared with 18 points at a precision of one decimal place.
			Assert.Equal(18, Editor(view).SelectionFont.SizeInPoints, 1);
			// The HTML file the viewer writes there is not left behind once the document is shown.
			Assert.False(File.Exists(html));
			Assert.Equal(Data("Report.wpd"), view.OpenFilePath);
		}
	}
}
