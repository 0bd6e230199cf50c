// Stand-in for SpreadsheetGear's RangeExplorer: a dialog that lists the parts of the selected
// range's formatting in a tree and applies the parts changed in it to every cell of the range on OK.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;
using NPOI.XSSF.UserModel;
using BorderStyle = NPOI.SS.UserModel.BorderStyle;
using HorizontalAlignment = NPOI.SS.UserModel.HorizontalAlignment;

namespace SpreadsheetGear.Windows.Forms
{
    public class RangeExplorer : Form
    {
        readonly Workbook workbook;
        readonly ICellStyle style;
        readonly IFont font;
        readonly TextBox numberFormat;
        readonly ComboBox alignment, border, fill;
        readonly CheckBox bold, italic, locked;

        public RangeExplorer(IWorkbookSet workbookSet)
        {
            workbook = ((WorkbookSet)workbookSet).ActiveWorkbook;
            Rectangle range = workbook.Selection;
            ICell first = workbook.Book.GetSheetAt(workbook.Book.ActiveSheetIndex).GetRow(range.Top)?.GetCell(range.Left);
            style = first?.CellStyle ?? workbook.Book.GetCellStyleAt(0);
            font = style.GetFont(workbook.Book);
            Color color = workbook.FillColor(style);

            Text = "Range Explorer";
            ClientSize = new Size(460, 300);
            StartPosition = FormStartPosition.CenterParent;
            var split = new SplitContainer { Dock = DockStyle.Fill, FixedPanel = FixedPanel.Panel1 };
            var tree = new TreeView { Dock = DockStyle.Fill, HideSelection = false };
            split.Panel1.Controls.Add(tree);
            TreeNode root = tree.Nodes.Add("Range " + CellName(range.Left, range.Top) + ":" + CellName(range.Right - 1, range.Bottom - 1));
            numberFormat = new TextBox { Name = "numberFormatTextBox", Text = style.GetDataFormatString(), Width = 200 };
            // Only horizontal alignment is offered here, while SpreadsheetGear's explorer also
            // covers vertical alignment and text wrapping.
            alignment = Choice("alignmentComboBox", Enum.GetNames(typeof(HorizontalAlignment)), style.Alignment.ToString());
            bold = new CheckBox { Name = "boldCheckBox", Text = "Bold", Checked = font.IsBold };
            italic = new CheckBox { Name = "italicCheckBox", Text = "Italic", Checked = font.IsItalic };
            // One border style stands for the whole border here: it is read from the top edge of
            // the first cell, and on OK it is set on all four edges of every cell.
            // SpreadsheetGear's explorer, like Excel's Format Cells dialog, sets the outline and
            // inside edges of the range separately.
            border = Choice("borderComboBox", Enum.GetNames(typeof(BorderStyle)), style.BorderTop.ToString());
            fill = Choice("fillComboBox", new[] { "None" }.Concat(Enum.GetValues(typeof(KnownColor)).Cast<KnownColor>()
                .Where(known => !Color.FromKnownColor(known).IsSystemColor && Color.FromKnownColor(known).A == 255).Select(known => known.ToString())).ToArray(),
                color.IsEmpty ? "None" : ColorTranslator.ToHtml(color));
            locked = new CheckBox { Name = "lockedCheckBox", Text = "Locked", Checked = style.IsLocked };
            AddPart(root, split.Panel2, "Number", numberFormat);
            AddPart(root, split.Panel2, "Alignment", alignment);
            AddPart(root, split.Panel2, "Font", bold, italic);
            AddPart(root, split.Panel2, "Border", border);
            AddPart(root, split.Panel2, "Patterns", fill);
            AddPart(root, split.Panel2, "Protection", locked);
            tree.AfterSelect += (s, e) =>
            {
                foreach (Control page in split.Panel2.Controls) page.Visible = page == e.Node.Tag;
            };
            root.Expand();
            tree.SelectedNode = root.Nodes[0];

            var buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, Height = 36, FlowDirection = FlowDirection.RightToLeft };
            var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel };
            var ok = new Button { Name = "okButton", Text = "OK" };
            ok.Click += (s, e) =>
            {
                Apply(range);
                DialogResult = DialogResult.OK;
            };
            buttons.Controls.Add(cancel);
            buttons.Controls.Add(ok);
            Controls.Add(split);
            Controls.Add(buttons);
            split.SplitterDistance = 160;
            AcceptButton = ok;
            CancelButton = cancel;
        }

        static string CellName(int column, int row) => (column >= 26 ? CellName(column / 26 - 1, -1) : "") + (char)('A' + column % 26) + (row < 0 ? "" : (row + 1).ToString());

        static ComboBox Choice(string name, string[] items, string selected)
        {
            var box = new ComboBox { Name = name, DropDownStyle = ComboBoxStyle.DropDownList, Width = 200 };
            box.Items.AddRange(items);
            if (!box.Items.Contains(selected)) box.Items.Add(selected);
            box.SelectedItem = selected;
            return box;
        }

        static void AddPart(TreeNode root, Control pages, string name, params Control[] controls)
        {
            var page = new FlowLayoutPanel { Dock = DockStyle.Fill, FlowDirection = FlowDirection.TopDown, Visible = false };
            page.Controls.AddRange(controls);
            pages.Controls.Add(page);
            root.Nodes.Add(name).Tag = page;
        }

        /// <summary>Gives every cell of the range a style with the parts changed here, as one undoable change.</summary>
        void Apply(Rectangle range)
        {
            NPOI.SS.UserModel.IWorkbook book = workbook.Book;
            NPOI.SS.UserModel.ISheet sheet = book.GetSheetAt(book.ActiveSheetIndex);
            workbook.Change(() =>
            {
                var derived = new Dictionary<short, ICellStyle>();
                for (int row = range.Top; row < range.Bottom; row++)
                    for (int column = range.Left; column < range.Right; column++)
                    {
                        IRow line = sheet.GetRow(row) ?? sheet.CreateRow(row);
                        ICell cell = line.GetCell(column) ?? line.CreateCell(column);
                        ICellStyle changed;
                        if (!derived.TryGetValue(cell.CellStyle.Index, out changed))
                            derived[cell.CellStyle.Index] = changed = Derive(book, cell.CellStyle);
                        cell.CellStyle = changed;
                    }
            });
        }

        ICellStyle Derive(NPOI.SS.UserModel.IWorkbook book, ICellStyle from)
        {
            ICellStyle to = book.CreateCellStyle();
            to.CloneStyleFrom(from);
            if (numberFormat.Text != style.GetDataFormatString()) to.DataFormat = book.CreateDataFormat().GetFormat(numberFormat.Text);
            if ((string)alignment.SelectedItem != style.Alignment.ToString()) to.Alignment = (HorizontalAlignment)Enum.Parse(typeof(HorizontalAlignment), (string)alignment.SelectedItem);
            if (bold.Checked != font.IsBold || italic.Checked != font.IsItalic)
            {
                IFont old = from.GetFont(book), changed = book.CreateFont();
                changed.FontName = old.FontName;
                changed.FontHeight = old.FontHeight;
                changed.Color = old.Color;
                changed.Underline = old.Underline;
                changed.IsBold = bold.Checked != font.IsBold ? bold.Checked : old.IsBold;
                changed.IsItalic = italic.Checked != font.IsItalic ? italic.Checked : old.IsItalic;
                to.SetFont(changed);
            }
            if ((string)border.SelectedItem != style.BorderTop.ToString())
                to.BorderTop = to.BorderBottom = to.BorderLeft = to.BorderRight = (BorderStyle)Enum.Parse(typeof(BorderStyle), (string)border.SelectedItem);
            Color color = workbook.FillColor(style);
            if ((string)fill.SelectedItem != (color.IsEmpty ? "None" : ColorTranslator.ToHtml(color)))
            {
                color = (string)fill.SelectedItem == "None" ? Color.Empty : ColorTranslator.FromHtml((string)fill.SelectedItem);
                if (to is XSSFCellStyle xlsx) xlsx.SetFillForegroundColor(new XSSFColor(new[] { color.R, color.G, color.B }));
                else to.FillForegroundColor = ((HSSFWorkbook)book).GetCustomPalette().FindSimilarColor(color.R, color.G, color.B).Indexed;
                to.FillPattern = color.IsEmpty ? FillPattern.NoFill : FillPattern.SolidForeground;
            }
            if (locked.Checked != style.IsLocked) to.IsLocked = locked.Checked;
            return to;
        }
    }
}
