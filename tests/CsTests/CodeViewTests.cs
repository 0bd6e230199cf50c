/*
 * Opens generated source files in a CodeView and checks the demo cut, read-only editing,
 * clipboard, zoom, Save As, quick print and the highlighting picked from the file extension. Each
 * test writes its own file and disposes the view with using. Save As is answered by a WinForms
 * timer that keeps ticking inside the dialog's modal loop.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using RaltaTec.Common;
using RaltaTec.Views.Code;
using Xunit;

// Tests that answer modal dialogs look through Application.OpenForms, which every thread shares, so
// the test classes run one after another.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace RaltaTec.Tests
{
	// Runs as the program does without a key: demo licence, editor read-only, files cut to 200 characters.
	public class CodeViewTests
	{
		/// <summary>
		/// Fifty lines such as "int x000;" plus a newline, ten characters each and 500 in all, so
		/// the 200-character demo cut keeps exactly the first 20 whole lines.
		/// </summary>
		static readonly string Code = string.Concat(Enumerable.Range(0, 50).Select(i => string.Format("int x{0:D3};\n", i)));

		static string WriteFile(string name, string text)
		{
			// Each call makes a new GUID-named folder, so tests never share or overwrite a file;
			// the name keeps its extension, which picks the highlighting.
			string folder = Path.Combine(Path.GetTempPath(), "raltatec-code-" + Guid.NewGuid().ToString("N"));
			Directory.CreateDirectory(folder);
			string path = Path.Combine(folder, name);
			File.WriteAllText(path, text);
			return path;
		}

		static CodeView OpenView(string name, string text)
		{
			var view = new CodeView();
			view.Open(WriteFile(name, text));
			return view;
		}

		[Fact]
		public void DemoOpenShowsTheFirst200CharactersReadOnly()
		{
			Assert.Equal(500, Code.Length);
			using (CodeView view = OpenView("Main.cs", Code))
			{
				Assert.Equal(Code.Substring(0, 200), view.textEditorControl1.Document.TextContent);
				Assert.True(view.textEditorControl1.IsReadOnly);
				Assert.Equal("C#", view.textEditorControl1.Document.HighlightingStrategy.Name);
			}
		}

		[Fact]
		public void CopyPutsTheSelectionOnTheClipboard()
		{
			using (CodeView view = OpenView("Main.cs", Code))
			{
				((TextBox)view.textEditorControl1.Controls[0]).Select(4, 4);
				// The editor's first child control is taken as a TextBox; four characters from
				// index 4 of "int x000;" are "x000".
				view.Copy();

				Assert.Equal("x000", Clipboard.GetText());
			}
		}

		[Fact]
		public void PasteLeavesTheReadOnlyEditorUnchanged()
		{
			using (CodeView view = OpenView("Main.cs", Code))
			{
				Clipboard.SetText("pasted");
				view.Paste();

				Assert.Equal(Code.Substring(0, 200), view.textEditorControl1.Document.TextContent);
				// CanUndo being false shows the paste left no undoable edit, not only the same
				// text.
				Assert.False(view.CanUndo);
			}
		}

		[Fact]
		public void ZoomChangesTheFontSizeAndResetRestoresIt()
		{
			using (CodeView view = OpenView("Main.cs", Code))
			{
				float size = view.textEditorControl1.Font.Size;
				view.ZoomIn();
				view.ZoomIn();
				// Each zoom step moves the font by one point: two steps in give size + 2, one step
				// out gives size + 1.
				Assert.Equal(size + 2, view.textEditorControl1.Font.Size);
				view.ZoomOut();
				Assert.Equal(size + 1, view.textEditorControl1.Font.Size);
				view.ZoomReset();
				Assert.Equal(size, view.textEditorControl1.Font.Size);
			}
		}

		[Fact]
		public void ZoomOutStopsAtOnePoint()
		{
			using (CodeView view = OpenView("Main.cs", Code))
			{
				// Forty one-point steps out; the size is expected to stop at 1 point instead of
				// going lower.
				for (int i = 0; i < 40; i++) view.ZoomOut();

				Assert.Equal(1f, view.textEditorControl1.Font.Size);
			}
		}

		[Fact]
		public void SaveAsSavesUnderTheChosenNameAndRaisesFileNameChanged()
		{
			using (CodeView view = OpenView("Main.cs", Code))
			{
				string target = Path.Combine(Path.GetDirectoryName(view.OpenFilePath), "Copy.cs");
				string changedTo = null;
				// The handler reads OpenFilePath when the event fires, so the test also shows the
				// path is updated before FileNameChanged is raised.
				view.FileNameChanged += (s, e) => changedTo = view.OpenFilePath;

				// The timer has to start before SaveAs, which blocks in the dialog; the dialog
				// offers the file name without its extension.
				AnswerSaveDialog("Main", target);
				view.SaveAs();

				Assert.Equal(target, changedTo);
				Assert.True(File.Exists(target));
			}
		}

		// The save dialog runs a modal loop; a timer inside it types the path over the offered name
		// and presses Save, or closes a dialog that offers another name.
		static void AnswerSaveDialog(string offeredName, string path)
		{
			var timer = new Timer { Interval = 200 };
			timer.Tick += (s, e) =>
			{
				foreach (Form form in Application.OpenForms.Cast<Form>().ToArray())
				{
					// Disposing on the first tick that finds any form stops later ticks, so the
					// dialog is answered once; ToArray snapshots OpenForms because closing a form
					// changes it.
					timer.Dispose();
					var controls = AllControls(form).ToList();
					ComboBox name = controls.OfType<ComboBox>().FirstOrDefault(c => c.Text == offeredName);
					if (name == null)
					{
						form.Close();
						continue;
					}
					name.Text = path;
					controls.OfType<Button>().First(b => b.Text == "Save").PerformClick();
				}
			};
			timer.Start();
		}

		/// <summary>
		/// Depth first, each control before its children, so the combo box and buttons nested
		/// inside the dialog are found.
		/// </summary>
		static IEnumerable<Control> AllControls(Control parent)
		{
			foreach (Control child in parent.Controls)
			{
				yield return child;
				foreach (Control grandChild in AllControls(child)) yield return grandChild;
			}
		}

		[Fact]
		public void QuickPrintWrapsALongLineWithEveryWord()
		{
			const string line = "// The weekly freight report says that the barges from the upper river arrived two days late because the locks at Millbrook were closed for repairs, ZEPHYR.";
			using (CodeView view = OpenView("Freight.cs", line))
			{
				// Quick print must wrap the long line without losing a word, so the words read
				// from the printed pages equal the line.
				Assert.Equal(line, PrintedPages.Words(view.QuickPrint));
			}
		}

		[Fact]
		public void JspOpensWithJavaHighlighting()
		{
			using (CodeView view = OpenView("index.jsp", "<% out.println(1); %>"))
			{
				Assert.Equal("Java", view.textEditorControl1.Document.HighlightingStrategy.Name);
			}
		}

		[Fact]
		public void SqlOpensWithTheSqlModeTheViewAdds()
		{
			using (CodeView view = OpenView("query.sql", "SELECT 1;"))
			{
				Assert.Equal("SQL", view.textEditorControl1.Document.HighlightingStrategy.Name);
			}
		}

		[Fact]
		public void DemoTextOfAShortFileIsTheWholeFile()
		{
			string path = WriteFile("short.vb", "Dim é = 1\n");
			// Rewrites the file with a byte-order mark; the expected text has no mark and keeps
			// "é" as one character, and at ten characters it is under the cut, so it comes back
			// whole.
			File.WriteAllText(path, "Dim é = 1\n", new UTF8Encoding(true));

			Assert.Equal("Dim é = 1\n", DemoLengthTextRetriever.GetPartialText(path));
		}
	}
}
