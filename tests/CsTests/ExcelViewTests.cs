/*
 * Drives the Excel viewer through its grid and its private bar items, reached by reflection, on
 * temporary copies of the workbooks under the data folder, checking cell values, sheet commands,
 * formatting, undo and redo, clipboard, find, save and printing. Each test gets its own folder and
 * window, and Open can reopen a file already saved there to see what was written. Dialogs are
 * answered from a WinForms timer that keeps ticking inside their modal loops, and Answer returns
 * only the forms that appeared during the action.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.XtraBars;
using RaltaTec.Localization;
using RaltaTec.Views.Excel;
using SpreadsheetGear.Windows.Forms;
using Xunit;

namespace RaltaTec.Tests
{
	// The Excel viewer in a window of its own, on copies of the workbooks under tests/data.
	public class ExcelViewTests : IDisposable
	{
		/// <summary>
		/// One window per test; Open clears it, so a reopened view replaces the one before.
		/// </summary>
		readonly Form window = new Form { Width = 900, Height = 600 };
		readonly string folder = Path.Combine(Path.GetTempPath(), "raltatec-excel-" + Guid.NewGuid().ToString("N"));

		public void Dispose()
		{
			window.Dispose();
		}

		/// <summary>
		/// With copy false the file already in folder is opened as it stands, which is how tests
		/// read back what Save wrote.
		/// </summary>
		ExcelView4 Open(string name, bool copy = true)
		{
			Directory.CreateDirectory(folder);
			string path = Path.Combine(folder, name);
			if (copy) File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name), path, true);
			var view = new ExcelView4 { Dock = DockStyle.Fill };
			window.Controls.Clear();
			window.Controls.Add(view);
			window.Show();
			view.Open(path);
			Application.DoEvents();
			return view;
		}

		static T Field<T>(object owner, string name)
		{
			// Reads a private instance field by name; a wrong name makes GetField return null and
			// the call throw.
			return (T)owner.GetType().GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(owner);
		}

		static WorkbookView Book(ExcelView4 view) => Field<WorkbookView>(view, "workbookView1");
		static DataGridView Grid(ExcelView4 view) => Book(view).Controls.OfType<DataGridView>().Single();
		static string[] Tabs(ExcelView4 view) => Book(view).Controls.OfType<TabControl>().Single().TabPages.Cast<TabPage>().Select(p => p.Text).ToArray();
		/// <summary>
		/// Only single-letter columns work: "B" gives column 1 and row 5 gives grid row 4, both
		/// counted from zero.
		/// </summary>
		static string Cell(ExcelView4 view, string column, int row) => Convert.ToString(Grid(view)[column[0] - 'A', row - 1].FormattedValue);

		static void Click(ExcelView4 view, string item)
		{
			Field<BarItem>(view, item).PerformClick();
			Application.DoEvents();
		}

		static void Type(ExcelView4 view, string column, int row, string text)
		{
			// Types through the grid's editing control and commits with EndEdit, as a user's edit
			// does, so the view handles it like one.
			DataGridView grid = Grid(view);
			grid.CurrentCell = grid[column[0] - 'A', row - 1];
			grid.BeginEdit(true);
			grid.EditingControl.Text = text;
			grid.EndEdit();
			Application.DoEvents();
		}

		// Runs the action while a timer hands every dialog it opens to answer, which closes it.
		List<Form> Answer(Action action, Action<Form> answer)
		{
			// Forms left open before, such as another test's printing status, are not this action's.
			var shown = Application.OpenForms.Cast<Form>().ToList();
			// shown starts with every form already open, so those are never answered; before marks
			// where this action's dialogs begin in it.
			int before = shown.Count;
			using (var timer = new Timer { Interval = 200 })
			{
				timer.Tick += (s, e) =>
				{
					// Each new dialog joins shown before answer runs, so a later tick never hands
					// it over again.
					foreach (Form dialog in Application.OpenForms.Cast<Form>().Where(f => f != window && !shown.Contains(f)).ToArray())
					{
						shown.Add(dialog);
						answer(dialog);
					}
				};
				timer.Start();
				action();
			}
			return shown.Skip(before).ToList();
		}

		static IEnumerable<Control> AllControls(Control parent)
		{
			foreach (Control child in parent.Controls)
			{
				yield return child;
				foreach (Control grandChild in AllControls(child)) yield return grandChild;
			}
		}

		[Fact]
		public void OpenXlsShowsCellsFormulaResultAndSheetTabs()
		{
			ExcelView4 view = Open("Prices.xls");

			Assert.Equal("Apples", Cell(view, "A", 2));
			Assert.Equal("6.75", Cell(view, "B", 5));
			Assert.Equal(new[] { "Prices", "Notes" }, Tabs(view));
		}

		[Fact]
		public void AddSheetAppendsAndInsertSheetGoesBeforeTheActiveOne()
		{
			ExcelView4 view = Open("Prices.xlsx");

			Click(view, "addSheetBarButtonItem");
			// Adding made Sheet3 active, since the inserted Sheet4 lands before it and then
			// becomes the active sheet itself.
			Assert.Equal(new[] { "Prices", "Notes", "Sheet3" }, Tabs(view));
			Click(view, "insertSheetBarButtonItem");
			Assert.Equal(new[] { "Prices", "Notes", "Sheet4", "Sheet3" }, Tabs(view));
			Assert.Equal("Sheet4", Book(view).ActiveSheet.Name);
		}

		[Fact]
		public void RenameKeepsTheNameOnCancelAndOnEmptyText()
		{
			ExcelView4 view = Open("Prices.xlsx");
			// Three rounds: null cancels, empty text is confirmed with OK yet ignored, and only
			// "Costs" renames the first sheet.
			foreach (string text in new[] { null, "", "Costs" })
				Answer(() => Click(view, "renameSheetBarButtonItem"), dialog =>
				{
					var rename = (RenameSheetForm)dialog;
					if (text != null) rename.textEdit1.Text = text;
					rename.DialogResult = text == null ? DialogResult.Cancel : DialogResult.OK;
				});

			Assert.Equal(new[] { "Costs", "Notes" }, Tabs(view));
		}

		[Fact]
		public void RemoveAllSheetsLeavesOneThatCannotBeRemoved()
		{
			ExcelView4 view = Open("Prices.xlsx");
			Click(view, "clearSheetsBarButtonItem");
			Assert.Equal(new[] { "Prices" }, Tabs(view));

			// Removing the only sheet left shows a single dialog, which is closed, and the sheet
			// stays.
			List<Form> shown = Answer(() => Click(view, "removeActiveSheetBarButtonItem"), dialog => dialog.Close());

			Assert.Single(shown);
			Assert.Equal(new[] { "Prices" }, Tabs(view));
		}

		[Fact]
		public void EditFormattingOffersFiveFormatPartsAndMakesTheSelectionBold()
		{
			ExcelView4 view = Open("Prices.xlsx");
			DataGridView grid = Grid(view);
			grid.CurrentCell = grid[0, 1];
			// A2 is current and A3 is added; NPOI counts rows from zero, so rows 1 and 2 must be
			// bold and row 3, cell A4, not.
			grid[0, 2].Selected = true;

			List<Form> shown = Answer(() => Click(view, "editFormattingBarButtonItem"), dialog =>
			{
				Assert.Equal(5, AllControls(dialog).OfType<TreeView>().Single().Nodes[0].Nodes.Count);
				AllControls(dialog).OfType<CheckBox>().Single(c => c.Name == "boldCheckBox").Checked = true;
				AllControls(dialog).OfType<Button>().Single(b => b.Name == "okButton").PerformClick();
			});

			Assert.Equal("Edit Formatting", shown.Single().Text);
			view.Save();
			// The saved file is read back with NPOI, apart from the view.
			NPOI.SS.UserModel.IWorkbook saved = NPOI.SS.UserModel.WorkbookFactory.Create(view.OpenFilePath);
			Func<int, bool> bold = row => saved.GetSheetAt(0).GetRow(row).GetCell(0).CellStyle.GetFont(saved).IsBold;
			Assert.True(bold(1) && bold(2));
			Assert.False(bold(3));
		}

		[Fact]
		public void EditedCellIsRecalculatedUndoneAndRedone()
		{
			ExcelView4 view = Open("Prices.xlsx");

			Type(view, "B", 2, "4");
			// B5 follows B2: it was 6.75 with B2 at 1.5, and with 4 it is 6.75 - 1.5 + 4 = 9.25.
			Assert.Equal("9.25", Cell(view, "B", 5));
			view.Undo();
			Assert.Equal("1.5", Cell(view, "B", 2));
			view.Redo();
			Assert.Equal("4", Cell(view, "B", 2));
		}

		// Budget.xlsx is written by openpyxl: its default fill has no pattern type and its text is stored inline.
		[Fact]
		public void WorkbookOfAnotherProgramIsDrawnAndItsInlineTextTakesEdits()
		{
			ExcelView4 view = Open("Budget.xlsx");
			Assert.Equal("Banana", Cell(view, "A", 2));

			Type(view, "A", 2, "Mango");
			Assert.Equal("Mango", Cell(view, "A", 2));
			view.Undo();
			Assert.Equal("Banana", Cell(view, "A", 2));
			view.Redo();
			view.Save();
			// Reopening Budget.xlsx without copying reads the saved file, which keeps the redone
			// edit.
			Assert.Equal("Mango", Cell(Open("Budget.xlsx", false), "A", 2));
		}

		[Fact]
		public void CopiedRangeIsPastedElsewhere()
		{
			ExcelView4 view = Open("Prices.xlsx");
			DataGridView grid = Grid(view);
			grid.CurrentCell = grid[0, 1];
			grid[1, 2].Selected = true;
			// The current cell A2 plus B3, A3 and B2 make the block A2:B3, copied as tab-separated
			// rows that each end in CRLF.
			grid[0, 2].Selected = grid[1, 1].Selected = true;
			view.Copy();
			Assert.Equal("Apples\t1.5\r\nPears\t2.25\r\n", Clipboard.GetText());

			// Pasting at D7 puts Apples and 1.5 in row 7, so the second copied row lands in D8 and
			// E8.
			grid.CurrentCell = grid[3, 6];
			view.Paste();

			Assert.Equal("Pears", Cell(view, "D", 8));
			Assert.Equal("2.25", Cell(view, "E", 8));
		}

		[Fact]
		public void PasteIntoTheCellBeingEditedStaysAndTakesOneUndo()
		{
			ExcelView4 view = Open("Prices.xlsx");
			DataGridView grid = Grid(view);
			grid.CurrentCell = grid[0, 1];
			// The edit is open when Paste runs, so the text goes into the editor and the commit is
			// a single undo step back to Apples.
			grid.BeginEdit(true);
			Clipboard.SetText("amber");

			view.Paste();
			grid.EndEdit();
			Application.DoEvents();

			Assert.Equal("amber", Cell(view, "A", 2));
			view.Undo();
			Assert.Equal("Apples", Cell(view, "A", 2));
		}

		[Fact]
		public void FindSelectsTheNextMatchingCell()
		{
			ExcelView4 view = Open("Prices.xlsx");
			Form[] before = Application.OpenForms.Cast<Form>().ToArray();
			// Find returns with its dialog still open, so the test drives that dialog directly
			// instead of through Answer.
			view.Find();
			Form find = Application.OpenForms.Cast<Form>().Except(before).Single();
			AllControls(find).OfType<TextBox>().Single().Text = "p";

			Button next = AllControls(find).OfType<Button>().Single();
			next.PerformClick();
			// "p" matches "Price" in B1 first, so the search ignores case; the next click moves on
			// to "Apples" in A2.
			Assert.Equal("Price", Convert.ToString(Grid(view).CurrentCell.FormattedValue));
			next.PerformClick();
			find.Close();

			Assert.Equal("Apples", Convert.ToString(Grid(view).CurrentCell.FormattedValue));
		}

		[Fact]
		public void SaveWritesTheChangeAndSaveAsKeepsTheFormat()
		{
			ExcelView4 view = Open("Prices.xlsx");
			Type(view, "A", 2, "Quinces");
			view.Save();
			string target = Path.Combine(folder, "Copy.xlsx");
			Answer(() => view.SaveAs(), dialog =>
			{
				AllControls(dialog).OfType<ComboBox>().First(c => c.Text == "Prices.xlsx").Text = target;
				AllControls(dialog).OfType<Button>().First(b => b.Text == "Save").PerformClick();
			});

			Assert.Equal(target, view.OpenFilePath);
			// "PK" starts a ZIP archive, as an .xlsx package is, so the copy kept its format.
			Assert.Equal("PK", File.ReadAllText(target).Substring(0, 2));
			// The first file, reopened as saved, holds the edit made before Save As.
			Assert.Equal("Quinces", Cell(Open("Prices.xlsx", false), "A", 2));
		}

		[Fact]
		public void PrintPreviewShowsThePages()
		{
			ExcelView4 view = Open("Prices.xlsx");

			Assert.Single(Answer(view.PrintPreview, dialog => dialog.Close()).OfType<PrintPreviewDialog>());
		}

		// A page holds six columns: F lies at the right edge, and G is printed on a page of its own.
		[Fact]
		public void QuickPrintPrintsEveryUsedColumn()
		{
			ExcelView4 view = Open("Prices.xlsx");
			Type(view, "F", 1, "Fennel");
			Type(view, "G", 1, "Ginger");

			// Row 1 reads Item, Price, then Fennel from F since C to E are empty, so F is on the
			// first page; Ginger in G comes last.
			string words = PrintedPages.Words(view.QuickPrint);

			Assert.StartsWith("Item Price Fennel Apples 1.5", words);
			Assert.EndsWith("Ginger", words);
		}

		[Fact]
		public void ContextMenuLacksTheRemovedItemsAndSpeaksGerman()
		{
			Translator english = Translator.MainInstance;
			// The translator is swapped for a German one and restored in finally, so later tests,
			// run one at a time, see English again.
			Translator.MainInstance = new Translator();
			try
			{
				Translator.MainInstance.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Langs", "de.xml"));
				ExcelView4 view = Open("Prices.xlsx");

				// Separators map to empty strings; only copy, paste, one separator and find are
				// left.
				Assert.Equal(new[] { "&Kopieren", "&Einfügen", "", "&Suchen..." }, Book(view).ContextMenuStrip.Items.Cast<ToolStripItem>().Select(i => i is ToolStripSeparator ? "" : i.Text));
			}
			finally
			{
				Translator.MainInstance = english;
			}
		}
	}
}
