// Stand-in for SpreadsheetGear's WorkbookView: a grid of the active sheet's cells with sheet tabs,
// cell editing, copy and paste as tab-separated text, find, printing and a context menu.
using System;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Text;
using System.Threading;
using System.Windows.Forms;
using NPOI.SS.UserModel;

namespace SpreadsheetGear.Windows.Forms
{
    public class WorkbookView : UserControl
    {
        readonly DataGridView grid = new DataGridView();
        readonly TabControl tabs = new TabControl();
        Workbook workbook;
        bool refreshing;
        Font bold;
        Point editing = new Point(-1, -1);

        public WorkbookView()
        {
            grid.Dock = DockStyle.Fill;
            grid.VirtualMode = true;
            grid.AllowUserToAddRows = false;
            grid.AllowUserToDeleteRows = false;
            grid.AllowUserToOrderColumns = false;
            grid.SelectionMode = DataGridViewSelectionMode.CellSelect;
            grid.RowHeadersWidth = 50;
            grid.CellValueNeeded += (s, e) => e.Value = workbook == null ? null
                : e.RowIndex == editing.Y && e.ColumnIndex == editing.X ? workbook.InputText(Sheet, e.RowIndex, e.ColumnIndex)
                : workbook.DisplayText(Sheet, e.RowIndex, e.ColumnIndex);
            grid.CellBeginEdit += (s, e) => editing = new Point(e.ColumnIndex, e.RowIndex);
            grid.CellEndEdit += (s, e) => editing = new Point(-1, -1);
            grid.CellValuePushed += OnCellValuePushed;
            grid.CellFormatting += OnCellFormatting;
            grid.SelectionChanged += OnSelectionChanged;
            grid.CellStateChanged += OnSelectionChanged;
            tabs.Dock = DockStyle.Bottom;
            tabs.Alignment = TabAlignment.Bottom;
            tabs.Height = 24;
            tabs.SelectedIndexChanged += OnTabSelected;
            Controls.Add(grid);
            Controls.Add(tabs);

            var menu = new ContextMenuStrip();
            menu.Items.Add(Item("copyMenuItem", "&Copy", (s, e) => Copy()));
            menu.Items.Add(Item("pasteMenuItem", "&Paste", (s, e) => Paste()));
            menu.Items.Add(new ToolStripSeparator());
            menu.Items.Add(Item("findReplaceMenuItem", "&Find...", (s, e) => new FindBox(this).Show(FindForm())));
            menu.Items.Add(new ToolStripSeparator());
            menu.Items.Add(Item("gotoMenuItem", "&Go To...", null));
            menu.Items.Add(Item("hyperlinkMenuItem", "&Hyperlink...", null));
            menu.Items.Add(Item("rangeExplorerMenuItem", "Format &Cells...", (s, e) => new RangeExplorer(ActiveWorkbookSet).ShowDialog(this)));
            menu.Items.Add(Item("workbookDesignerMenuItem", "Workbook &Designer...", null));
            menu.Items.Add(Item("workbookExplorerMenuItem", "Workbook &Explorer...", null));
            menu.Items.Add(Item("aboutMenuItem", "&About...", null));
            menu.Items.Add(Item("buyNowMenuItem", "&Buy Now...", null));
            ContextMenuStrip = grid.ContextMenuStrip = menu;
        }

        static ToolStripMenuItem Item(string name, string text, EventHandler click)
        {
            var item = new ToolStripMenuItem(text) { Name = name };
            if (click != null) item.Click += click;
            else item.Enabled = false;
            return item;
        }

        /// <summary>
        /// These three switches are only stored here and change nothing. SpreadsheetGear instead
        /// uses them to allow or forbid opening the chart explorer, workbook designer and workbook
        /// explorer.
        /// </summary>
        public bool AllowChartExplorer { get; set; }
        public bool AllowWorkbookDesigner { get; set; }
        public bool AllowWorkbookExplorer { get; set; }
        public string WorkbookSetState { get; set; }

        public IWorkbook ActiveWorkbook
        {
            get { return workbook; }
            set
            {
                if (workbook != null) workbook.Changed -= OnWorkbookChanged;
                workbook = (Workbook)value;
                workbook.Changed += OnWorkbookChanged;
                OnWorkbookChanged(workbook, EventArgs.Empty);
            }
        }

        public IWorkbookSet ActiveWorkbookSet => workbook?.Set;
        public ISheet ActiveSheet => workbook?.ActiveSheet;
        public CommandManager ActiveCommandManager => workbook?.Set.CommandManager;

        NPOI.SS.UserModel.ISheet Sheet => workbook.Book.GetSheetAt(workbook.Book.ActiveSheetIndex);

        public void GetLock() => Monitor.Enter(workbook.Set);

        public void ReleaseLock() => Monitor.Exit(workbook.Set);

        /// <summary>Shows the sheet tabs and the active sheet's cells, with room to type beyond them.</summary>
        void OnWorkbookChanged(object sender, EventArgs e)
        {
            refreshing = true;
            NPOI.SS.UserModel.IWorkbook book = workbook.Book;
            string[] names = Enumerable.Range(0, book.NumberOfSheets).Select(book.GetSheetName).ToArray();
            // Tabs are made anew only when the sheets change: a tab control takes the focus, which ends an edit.
            if (!names.SequenceEqual(tabs.TabPages.Cast<TabPage>().Select(page => page.Text)))
            {
                tabs.TabPages.Clear();
                foreach (string name in names) tabs.TabPages.Add(name);
            }
            if (tabs.SelectedIndex != book.ActiveSheetIndex) tabs.SelectedIndex = book.ActiveSheetIndex;
            int rows = Sheet.LastRowNum + 1, columns = 0;
            for (int i = Sheet.FirstRowNum; i < rows; i++) columns = Math.Max(columns, Sheet.GetRow(i)?.LastCellNum ?? 0);
            // This stub shows only the used range plus a margin, at least 26 columns by 100 rows.
            // A sheet using 3 rows and 4 columns gets 26 by 100, and one using 200 rows gets 250
            // rows. SpreadsheetGear's view scrolls over the sheet's whole grid instead.
            int wantedColumns = Math.Max(columns + 10, 26), wantedRows = Math.Max(rows + 50, 100);
            if (grid.ColumnCount != wantedColumns)
            {
                grid.ColumnCount = wantedColumns;
                foreach (DataGridViewColumn column in grid.Columns)
                {
                    column.HeaderText = ColumnName(column.Index);
                    column.SortMode = DataGridViewColumnSortMode.NotSortable;
                }
            }
            if (grid.RowCount != wantedRows)
            {
                grid.RowCount = wantedRows;
                foreach (DataGridViewRow row in grid.Rows) row.HeaderCell.Value = (row.Index + 1).ToString();
            }
            refreshing = false;
            grid.Invalidate();
        }

        static string ColumnName(int index) => (index >= 26 ? ColumnName(index / 26 - 1) : "") + (char)('A' + index % 26);

        void OnTabSelected(object sender, EventArgs e)
        {
            if (refreshing || tabs.SelectedIndex < 0) return;
            workbook.Activate(tabs.SelectedIndex);
            OnWorkbookChanged(workbook, EventArgs.Empty);
        }

        void OnCellValuePushed(object sender, DataGridViewCellValueEventArgs e)
        {
            try
            {
                workbook.Change(() => workbook.SetText(Sheet, e.RowIndex, e.ColumnIndex, Convert.ToString(e.Value)));
            }
            catch (Exception error)
            {
                MessageBox.Show(this, error.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        void OnCellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            ICell cell = workbook == null ? null : Sheet.GetRow(e.RowIndex)?.GetCell(e.ColumnIndex);
            if (cell == null) return;
            // Of a cell's style, only bold and the fill colour are shown here. SpreadsheetGear
            // also draws the cell's other font settings, borders and alignment.
            if (cell.CellStyle.GetFont(workbook.Book).IsBold) e.CellStyle.Font = bold ?? (bold = new Font(grid.Font, FontStyle.Bold));
            Color fill = workbook.FillColor(cell.CellStyle);
            if (!fill.IsEmpty) e.CellStyle.BackColor = fill;
        }

        void OnSelectionChanged(object sender, EventArgs e)
        {
            if (workbook == null || grid.SelectedCells.Count == 0) return;
            var cells = grid.SelectedCells.Cast<DataGridViewCell>().ToList();
            int left = cells.Min(c => c.ColumnIndex), top = cells.Min(c => c.RowIndex);
            workbook.Selection = Rectangle.FromLTRB(left, top, cells.Max(c => c.ColumnIndex) + 1, cells.Max(c => c.RowIndex) + 1);
        }

        /// <summary>Puts the selected cells on the clipboard as lines of tab-separated values.</summary>
        public void Copy()
        {
            // Only the shown text goes to the clipboard here, so pasting it back brings values as
            // plain text. SpreadsheetGear's copy also carries the cells' formulas and formats.
            Rectangle range = workbook.Selection;
            var text = new StringBuilder();
            for (int row = range.Top; row < range.Bottom; row++)
                text.Append(string.Join("\t", Enumerable.Range(range.Left, range.Width).Select(column => workbook.DisplayText(Sheet, row, column)))).Append("\r\n");
            Clipboard.SetText(text.ToString());
        }

        /// <summary>Writes the clipboard's tab-separated lines into the cells from the current cell on.</summary>
        public void Paste()
        {
            string text = Clipboard.GetText();
            if (string.IsNullOrEmpty(text) || grid.CurrentCell == null) return;
            // An open edit would push its editor's old text over the pasted one when it ends; Mono's
            // CancelEdit ends it without CellEndEdit.
            grid.CancelEdit();
            editing = new Point(-1, -1);
            string[] lines = text.TrimEnd('\r', '\n').Split('\n');
            int top = grid.CurrentCell.RowIndex, left = grid.CurrentCell.ColumnIndex;
            workbook.Change(() =>
            {
                for (int row = 0; row < lines.Length; row++)
                {
                    string[] values = lines[row].TrimEnd('\r').Split('\t');
                    for (int column = 0; column < values.Length; column++) workbook.SetText(Sheet, top + row, left + column, values[column]);
                }
            });
        }

        /// <summary>Selects the next cell after the current one whose shown value holds the text.</summary>
        internal bool FindNext(string text)
        {
            int columns = grid.ColumnCount, count = grid.RowCount * columns;
            int start = grid.CurrentCell == null ? -1 : grid.CurrentCell.RowIndex * columns + grid.CurrentCell.ColumnIndex;
            for (int step = 1; step <= count; step++)
            {
                int place = (start + step) % count;
                if (workbook.DisplayText(Sheet, place / columns, place % columns).IndexOf(text, StringComparison.CurrentCultureIgnoreCase) < 0) continue;
                grid.CurrentCell = grid[place % columns, place / columns];
                return true;
            }
            return false;
        }

        /// <summary>Prints the active sheet, after the print dialog when asked.</summary>
        public void Print(bool showPrintDialog)
        {
            using (PrintDocument document = MakeDocument())
            using (var dialog = new PrintDialog { Document = document, UseEXDialog = true })
            {
                if (showPrintDialog && dialog.ShowDialog(this) != DialogResult.OK) return;
                document.Print();
            }
        }

        public void PrintPreview()
        {
            using (PrintDocument document = MakeDocument())
            using (var dialog = new PrintPreviewDialog { Document = document })
                dialog.ShowDialog(this);
        }

        /// <summary>The used cells of the active sheet as a ruled table, as many rows and columns a page as fit:
        /// the pages go down the sheet's rows, then on to the columns that did not fit beside them.</summary>
        PrintDocument MakeDocument()
        {
            // This stub prints the shown text in fixed-width ruled boxes. SpreadsheetGear prints
            // by the sheet's page setup instead.
            var document = new PrintDocument { DocumentName = Sheet.SheetName };
            int next = 0, first = 0;
            document.BeginPrint += (s, e) => next = first = 0;
            document.PrintPage += (s, e) =>
            {
                // Mono draws text on a printer's page 100/72 too far out in hundredths of an inch, so the printer's page is drawn in points.
                float unit = document.PrintController.IsPreview ? 1f : 0.72f;
                if (unit < 1f) e.Graphics.PageUnit = GraphicsUnit.Point;
                NPOI.SS.UserModel.ISheet sheet = Sheet;
                int columns = 0;
                float width = 100 * unit, height = (float)Math.Ceiling(grid.Font.GetHeight(e.Graphics)) + 6 * unit;
                for (int i = 0; i <= sheet.LastRowNum; i++) columns = Math.Max(columns, sheet.GetRow(i)?.LastCellNum ?? 0);
                var bounds = new RectangleF(e.MarginBounds.X * unit, e.MarginBounds.Y * unit, e.MarginBounds.Width * unit, e.MarginBounds.Height * unit);
                int fitting = Math.Max(1, (int)(bounds.Width / width));
                float y = bounds.Top;
                for (; next <= sheet.LastRowNum && y + height <= bounds.Bottom; next++, y += height)
                    for (int column = first; column < columns && column < first + fitting; column++)
                    {
                        var box = new RectangleF(bounds.Left + (column - first) * width, y, width, height);
                        e.Graphics.DrawRectangle(Pens.Gray, box.X, box.Y, box.Width, box.Height);
                        e.Graphics.DrawString(workbook.DisplayText(sheet, next, column), grid.Font, Brushes.Black, new RectangleF(box.X + 2 * unit, box.Y + 3 * unit, box.Width - 4 * unit, box.Height - 3 * unit), StringFormat.GenericTypographic);
                    }
                if (next > sheet.LastRowNum && first + fitting < columns)
                {
                    next = 0;
                    first += fitting;
                }
                e.HasMorePages = next <= sheet.LastRowNum;
            };
            return document;
        }

        /// <summary>The find box: Find Next selects the next cell that holds the text.</summary>
        class FindBox : Form
        {
            public FindBox(WorkbookView view)
            {
                Text = "Find";
                FormBorderStyle = FormBorderStyle.FixedToolWindow;
                ClientSize = new Size(300, 40);
                StartPosition = FormStartPosition.CenterParent;
                var box = new TextBox { Name = "findTextBox", Location = new Point(8, 10), Width = 190 };
                var button = new Button { Name = "findNextButton", Text = "Find Next", Location = new Point(206, 8), Width = 86 };
                button.Click += (s, e) => view.FindNext(box.Text);
                Controls.Add(box);
                Controls.Add(button);
                AcceptButton = button;
            }
        }
    }
}
