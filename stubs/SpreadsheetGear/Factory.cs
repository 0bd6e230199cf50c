// Stand-in for SpreadsheetGear's workbook model: workbooks read and written by NPOI, sheets added,
// inserted, renamed and deleted, and every change undoable through the workbook set's command manager.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.IO;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;

namespace SpreadsheetGear
{
    public enum FileFormat { Xls, Xlsx }

    public static class Factory
    {
        /// <summary>Reads the workbook in the given file into a workbook set of its own.</summary>
        public static IWorkbook GetWorkbook(string filename) => new Workbook(new WorkbookSet(), filename);
    }

    public interface IWorkbookSet { }

    public interface IWorkbook
    {
        FileFormat FileFormat { get; }
        IWorksheets Worksheets { get; }
        ISheets Sheets { get; }
        ISheet ActiveSheet { get; }
        void Save();
        void SaveAs(string filename, FileFormat fileFormat);
    }

    public interface IWorksheets
    {
        IWorksheet Add();
        IWorksheet AddBefore(ISheet sheet);
    }

    public interface ISheets
    {
        int Count { get; }
        ISheet this[int index] { get; }
    }

    public interface ISheet
    {
        string Name { get; set; }
        void Delete();
    }

    public interface IWorksheet : ISheet { }

    internal class WorkbookSet : IWorkbookSet
    {
        internal readonly CommandManager CommandManager = new CommandManager();
        internal Workbook ActiveWorkbook;
    }

    /// <summary>
    /// Undo and Redo of workbook changes: each change keeps the workbook as it was before it, and
    /// stepping back or forth swaps that copy with the current one.
    /// </summary>
    public class CommandManager
    {
        readonly Stack<KeyValuePair<Workbook, byte[]>> undo = new Stack<KeyValuePair<Workbook, byte[]>>();
        readonly Stack<KeyValuePair<Workbook, byte[]>> redo = new Stack<KeyValuePair<Workbook, byte[]>>();

        internal void Record(Workbook workbook, byte[] before)
        {
            undo.Push(new KeyValuePair<Workbook, byte[]>(workbook, before));
            redo.Clear();
        }

        public void Undo() => Step(undo, redo);

        public void Redo() => Step(redo, undo);

        static void Step(Stack<KeyValuePair<Workbook, byte[]>> from, Stack<KeyValuePair<Workbook, byte[]>> to)
        {
            if (from.Count == 0) return;
            KeyValuePair<Workbook, byte[]> entry = from.Pop();
            to.Push(new KeyValuePair<Workbook, byte[]>(entry.Key, entry.Key.Snapshot()));
            entry.Key.Restore(entry.Value);
        }
    }

    internal class Workbook : IWorkbook, IWorksheets, ISheets
    {
        internal readonly WorkbookSet Set;
        internal NPOI.SS.UserModel.IWorkbook Book;
        internal IFormulaEvaluator Evaluator;
        internal readonly DataFormatter Formatter = new DataFormatter(CultureInfo.CurrentCulture);
        /// <summary>The cells selected in the view: columns X..Right-1, rows Y..Bottom-1.</summary>
        internal Rectangle Selection = new Rectangle(0, 0, 1, 1);
        internal event EventHandler Changed;
        string path;

        internal Workbook(WorkbookSet set, string filename)
        {
            Set = set;
            set.ActiveWorkbook = this;
            path = filename;
            Restore(File.ReadAllBytes(filename));
            FileFormat = Book is HSSFWorkbook ? FileFormat.Xls : FileFormat.Xlsx;
        }

        public FileFormat FileFormat { get; }
        public IWorksheets Worksheets => this;
        public ISheets Sheets => this;
        public ISheet ActiveSheet => new Worksheet(this, Book.GetSheetAt(Book.ActiveSheetIndex));
        public int Count => Book.NumberOfSheets;
        public ISheet this[int index] => new Worksheet(this, Book.GetSheetAt(index));

        public void Save() => SaveAs(path, FileFormat);

        public void SaveAs(string filename, FileFormat fileFormat)
        {
            if (fileFormat != FileFormat) throw new NotSupportedException("The workbook can only be saved as " + FileFormat + ".");
            File.WriteAllBytes(filename, Snapshot());
            path = filename;
        }

        public IWorksheet Add() => AddAt(Count);

        public IWorksheet AddBefore(ISheet sheet) => AddAt(((Worksheet)sheet).Index);

        IWorksheet AddAt(int index)
        {
            int number = Count + 1;
            while (Book.GetSheet("Sheet" + number) != null) number++;
            Change(() =>
            {
                Book.CreateSheet("Sheet" + number);
                Book.SetSheetOrder("Sheet" + number, index);
                Activate(index);
            });
            return (IWorksheet)this[index];
        }

        internal void Activate(int index)
        {
            Book.SetActiveSheet(index);
            Book.SetSelectedTab(index);
        }

        internal byte[] Snapshot()
        {
            var stream = new MemoryStream();
            Book.Write(stream, true);
            return stream.ToArray();
        }

        internal void Restore(byte[] content)
        {
            Book = WorkbookFactory.Create(new MemoryStream(content));
            Evaluator = Book.GetCreationHelper().CreateFormulaEvaluator();
            Changed?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>Makes a change that Undo can take back, and tells the views.</summary>
        internal void Change(Action change)
        {
            byte[] before = Snapshot();
            change();
            Set.CommandManager.Record(this, before);
            Evaluator.ClearAllCachedResultValues();
            Changed?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>Writes typed text into a cell: a formula after "=", a number, or text; empty clears it.</summary>
        internal void SetText(NPOI.SS.UserModel.ISheet sheet, int row, int column, string text)
        {
            IRow line = sheet.GetRow(row) ?? sheet.CreateRow(row);
            ICell cell = line.GetCell(column) ?? line.CreateCell(column);
            double number;
            if (string.IsNullOrEmpty(text)) line.RemoveCell(cell);
            else if (text.StartsWith("=") && text.Length > 1) cell.SetCellFormula(text.Substring(1));
            else if (double.TryParse(text, NumberStyles.Float, CultureInfo.CurrentCulture, out number)) cell.SetCellValue(number);
            else
            {
                cell.SetBlank(); // text stored inline in the cell (as openpyxl writes it) would stay in place of the new value
                cell.SetCellValue(text);
            }
        }

        /// <summary>The cell's value as shown, formulas calculated.</summary>
        internal string DisplayText(NPOI.SS.UserModel.ISheet sheet, int row, int column)
        {
            ICell cell = sheet.GetRow(row)?.GetCell(column);
            if (cell == null) return string.Empty;
            try
            {
                return Formatter.FormatCellValue(cell, Evaluator);
            }
            catch (Exception)
            {
                return "#" + cell.CellFormula;
            }
        }

        /// <summary>The cell's content as typed: the formula, or the plain number or text.</summary>
        internal string InputText(NPOI.SS.UserModel.ISheet sheet, int row, int column)
        {
            ICell cell = sheet.GetRow(row)?.GetCell(column);
            if (cell == null) return string.Empty;
            if (cell.CellType == CellType.Formula) return "=" + cell.CellFormula;
            if (cell.CellType == CellType.Numeric && !DateUtil.IsCellDateFormatted(cell)) return cell.NumericCellValue.ToString(CultureInfo.CurrentCulture);
            return Formatter.FormatCellValue(cell);
        }

        /// <summary>The cell's fill colour, or empty when it has no solid fill.</summary>
        internal Color FillColor(ICellStyle style)
        {
            byte[] rgb;
            try
            {
                rgb = style.FillPattern == FillPattern.SolidForeground ? style.FillForegroundColorColor?.RGB : null;
            }
            catch (InvalidOperationException)
            {
                return Color.Empty; // NPOI throws on a fill without a pattern type (openpyxl writes one), which is no fill
            }
            return rgb == null || rgb.Length < 3 ? Color.Empty : Color.FromArgb(rgb[0], rgb[1], rgb[2]);
        }
    }

    internal class Worksheet : IWorksheet
    {
        readonly Workbook workbook;
        internal readonly NPOI.SS.UserModel.ISheet Sheet;

        internal Worksheet(Workbook workbook, NPOI.SS.UserModel.ISheet sheet)
        {
            this.workbook = workbook;
            Sheet = sheet;
        }

        internal int Index => workbook.Book.GetSheetIndex(Sheet);

        public string Name
        {
            get { return Sheet.SheetName; }
            set { workbook.Change(() => workbook.Book.SetSheetName(Index, value)); }
        }

        /// <summary>Removes the sheet; the sheet after it, or else the one before, becomes active.</summary>
        public void Delete()
        {
            if (workbook.Count == 1) throw new InvalidOperationException("A workbook must contain at least one sheet.");
            workbook.Change(() =>
            {
                int index = Index, active = workbook.Book.ActiveSheetIndex;
                workbook.Book.RemoveSheetAt(index);
                workbook.Activate(Math.Min(active > index ? active - 1 : active, workbook.Count - 1));
            });
        }
    }
}
