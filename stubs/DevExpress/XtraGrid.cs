// Stand-in for DevExpress XtraGrid: a grid control whose view lists the rows of its DataSource in a DataGridView.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid
{
    // Each view is held once.
    public class ViewCollection : Collection<BaseView>
    {
        public void AddRange(BaseView[] views) { foreach (var v in views) Add(v); }
        protected override void InsertItem(int index, BaseView item) { if (!Contains(item)) base.InsertItem(index, item); }
    }

    // Shows its MainView's rows in a DataGridView filling the control.
    public class GridControl : Control, ISupportInitialize
    {
        public const int InvalidRowHandle = int.MinValue;

        object dataSource;
        BaseView mainView;

        public GridControl()
        {
            Grid = new DataGridView
            {
                Dock = DockStyle.Fill,
                AllowUserToAddRows = false,
                AllowUserToDeleteRows = false,
                AllowUserToResizeRows = false,
                AllowUserToOrderColumns = false,
                SelectionMode = DataGridViewSelectionMode.FullRowSelect,
                MultiSelect = false,
                AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill,
                BackgroundColor = SystemColors.Window,
                RowHeadersWidth = 24,
            };
            Controls.Add(Grid);
        }

        internal DataGridView Grid { get; }
        public ViewCollection ViewCollection { get; } = new ViewCollection();
        protected override Size DefaultSize => new Size(400, 200);

        public BaseView MainView
        {
            get { return mainView; }
            set
            {
                mainView = value;
                if (value != null && !ViewCollection.Contains(value)) ViewCollection.Add(value);
                if (value != null && value.GridControl != this) value.GridControl = this;
                value?.RefreshData();
            }
        }

        // A list, or a source of one (IListSource such as a DataTable).
        public object DataSource
        {
            get { return dataSource; }
            set
            {
                var old = List as IBindingList;
                if (old != null) old.ListChanged -= ListChanged;
                dataSource = value;
                var now = List as IBindingList;
                if (now != null) now.ListChanged += ListChanged;
                mainView?.RefreshData();
            }
        }

        internal IList List
        {
            get
            {
                var source = dataSource as IListSource;
                if (source != null) return source.GetList();
                if (dataSource is IList) return (IList)dataSource;
                var items = dataSource as IEnumerable;
                return items != null ? items.Cast<object>().ToList() : null;
            }
        }

        void ListChanged(object sender, ListChangedEventArgs e) => mainView?.RefreshData();

        public void RefreshDataSource() => mainView?.RefreshData();
        public void BeginInit() { }
        public void EndInit() => mainView?.RefreshData();
    }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public abstract class BaseView : Component, ISupportInitialize
    {
        GridControl gridControl;
        int initCount;

        public string Name { get; set; }

        public GridControl GridControl
        {
            get { return gridControl; }
            set
            {
                gridControl = value;
                if (value != null)
                {
                    Attach(value.Grid);
                    if (value.MainView == null) value.MainView = this;
                }
                LayoutChanged();
            }
        }

        protected abstract void Attach(DataGridView grid);
        public abstract void RefreshData();

        // Shows a change of columns or options, unless between BeginInit and EndInit.
        protected internal void LayoutChanged()
        {
            if (initCount == 0 && gridControl != null && gridControl.MainView == this) RefreshData();
        }

        public void BeginInit() { initCount++; }
        public void EndInit() { initCount--; LayoutChanged(); }
    }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    public class RowCellStyleEventArgs : EventArgs
    {
        public RowCellStyleEventArgs(int rowHandle, GridColumn column, AppearanceObject appearance, object cellValue)
        {
            RowHandle = rowHandle; Column = column; Appearance = appearance; CellValue = cellValue;
        }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public AppearanceObject Appearance { get; }
        public object CellValue { get; }
    }
    public delegate void RowCellStyleEventHandler(object sender, RowCellStyleEventArgs e);

    public class GridViewAppearances
    {
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
    }

    public class GridOptionsBehavior
    {
        readonly BaseView view;
        bool editable = true, readOnly;
        internal GridOptionsBehavior(BaseView view) { this.view = view; }
        public bool Editable { get { return editable; } set { editable = value; view.LayoutChanged(); } }
        public bool ReadOnly { get { return readOnly; } set { readOnly = value; view.LayoutChanged(); } }
    }

    public class GridOptionsView
    {
        readonly BaseView view;
        bool showColumnHeaders = true, showIndicator = true;
        internal GridOptionsView(BaseView view) { this.view = view; }
        public bool ShowColumnHeaders { get { return showColumnHeaders; } set { showColumnHeaders = value; view.LayoutChanged(); } }
        public bool ShowIndicator { get { return showIndicator; } set { showIndicator = value; view.LayoutChanged(); } }
        /// <summary>
        /// This stub stores ShowGroupPanel but never reads it, so no group panel ever appears.
        /// DevExpress GridView shows a group panel above the column headers while this is true.
        /// </summary>
        public bool ShowGroupPanel { get; set; } = true;
        /// <summary>
        /// This stub stores ColumnAutoWidth but never reads it. The grid always stretches its
        /// columns to fill the width (AutoSizeColumnsMode.Fill), even when this is false. In
        /// DevExpress, false lets columns keep their own widths.
        /// </summary>
        public bool ColumnAutoWidth { get; set; } = true;
    }

    // Lists the rows of the grid's DataSource, sorted by SortInfo, in the visible columns.
    // A row handle is the row's place in that sorted list.
    public class GridView : BaseView
    {
        DataGridView grid;
        List<object> rows = new List<object>();
        int focusedRowHandle = GridControl.InvalidRowHandle;
        bool syncing;

        public GridView()
        {
            Columns = new GridColumnCollection(this);
            SortInfo = new GridColumnSortInfoCollection(this);
            OptionsBehavior = new GridOptionsBehavior(this);
            OptionsView = new GridOptionsView(this);
        }

        public GridView(IContainer container) : this() { container?.Add(this); }

        public GridColumnCollection Columns { get; }
        public GridColumnSortInfoCollection SortInfo { get; }
        public GridOptionsBehavior OptionsBehavior { get; }
        public GridOptionsView OptionsView { get; }
        public GridViewAppearances Appearance { get; } = new GridViewAppearances();
        public int RowCount => rows.Count;

        public event RowCellStyleEventHandler RowCellStyle;
        public event EventHandler DoubleClick;
        public event EventHandler FocusedRowChanged;

        public int FocusedRowHandle
        {
            get { return focusedRowHandle; }
            set
            {
                int handle = IsValidRowHandle(value) ? value : GridControl.InvalidRowHandle;
                if (handle == focusedRowHandle) return;
                focusedRowHandle = handle;
                ShowFocus();
                FocusedRowChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        public bool IsValidRowHandle(int rowHandle) => rowHandle >= 0 && rowHandle < rows.Count;
        public object GetRow(int rowHandle) => IsValidRowHandle(rowHandle) ? rows[rowHandle] : null;
        public object GetFocusedRow() => GetRow(focusedRowHandle);
        public object GetRowCellValue(int rowHandle, GridColumn column) => IsValidRowHandle(rowHandle) ? ValueOf(rows[rowHandle], column) : null;
        public object GetFocusedRowCellValue(GridColumn column) => GetRowCellValue(focusedRowHandle, column);

        // The first row from startRowHandle whose cell in the column equals the value, or InvalidRowHandle.
        public int LocateByValue(int startRowHandle, GridColumn column, object value)
        {
            for (int i = Math.Max(0, startRowHandle); i < rows.Count; i++)
                if (Equals(ValueOf(rows[i], column), value)) return i;
            return GridControl.InvalidRowHandle;
        }

        public void MakeRowVisible(int rowHandle)
        {
            if (grid == null || !IsValidRowHandle(rowHandle) || rowHandle >= grid.Rows.Count) return;
            if (!grid.Rows[rowHandle].Displayed) grid.FirstDisplayedScrollingRowIndex = rowHandle;
        }

        static object ValueOf(object row, GridColumn column)
        {
            if (row == null || string.IsNullOrEmpty(column.FieldName)) return null;
            var property = TypeDescriptor.GetProperties(row)[column.FieldName];
            return property?.GetValue(row);
        }

        protected override void Attach(DataGridView grid)
        {
            if (this.grid == grid) return;
            this.grid = grid;
            grid.CurrentCellChanged += (s, e) =>
            {
                if (syncing || GridControl?.MainView != this) return;
                focusedRowHandle = grid.CurrentCell?.RowIndex ?? GridControl.InvalidRowHandle;
                grid.Invalidate();
                FocusedRowChanged?.Invoke(this, EventArgs.Empty);
            };
            grid.CellFormatting += (s, e) =>
            {
                if (e.RowIndex < 0 || e.ColumnIndex < 0 || RowCellStyle == null) return;
                var a = new AppearanceObject();
                RowCellStyle(this, new RowCellStyleEventArgs(e.RowIndex, (GridColumn)grid.Columns[e.ColumnIndex].Tag, a, e.Value));
                if (!a.BackColor.IsEmpty) e.CellStyle.BackColor = e.CellStyle.SelectionBackColor = a.BackColor;
                if (!a.ForeColor.IsEmpty) e.CellStyle.ForeColor = e.CellStyle.SelectionForeColor = a.ForeColor;
                if (a.Font != null) e.CellStyle.Font = a.Font;
            };
            grid.DoubleClick += (s, e) => DoubleClick?.Invoke(this, e);
            grid.HandleCreated += (s, e) => ShowFocus();
            grid.VisibleChanged += (s, e) => ShowFocus();
        }

        // Reads the data source again and fills the grid: visible columns by VisibleIndex, rows sorted by SortInfo.
        public override void RefreshData()
        {
            var list = GridControl?.List;
            IEnumerable<object> items = list != null ? list.Cast<object>() : Enumerable.Empty<object>();
            IOrderedEnumerable<object> sorted = null;
            foreach (var info in SortInfo)
            {
                var column = info.Column;
                Func<object, object> key = r => ValueOf(r, column);
                bool down = info.SortOrder == ColumnSortOrder.Descending;
                sorted = sorted == null
                    ? (down ? items.OrderByDescending(key, Comparer<object>.Default) : items.OrderBy(key, Comparer<object>.Default))
                    : (down ? sorted.ThenByDescending(key, Comparer<object>.Default) : sorted.ThenBy(key, Comparer<object>.Default));
            }
            rows = (sorted ?? items).ToList();
            if (grid == null || GridControl.MainView != this) return;

            syncing = true;
            grid.SuspendLayout();
            grid.Rows.Clear();
            grid.Columns.Clear();
            // This stub makes each column NotSortable, so clicking a header does not sort the
            // rows, and only SortInfo orders them. DevExpress GridView sorts by a column when its
            // header is clicked, unless sorting is turned off.
            foreach (var column in Columns.Where(c => c.Visible).OrderBy(c => c.VisibleIndex))
                grid.Columns.Add(new DataGridViewTextBoxColumn { HeaderText = column.Caption ?? column.FieldName, Name = column.Name, Tag = column, SortMode = DataGridViewColumnSortMode.NotSortable });
            // The cells get copies of the row values. In this stub, an edit typed into a cell
            // stays in the DataGridView and is not written back to the data source, so
            // GetRowCellValue still returns the old value. DevExpress posts edited values to the
            // bound row.
            if (grid.Columns.Count > 0)
                foreach (var row in rows)
                    grid.Rows.Add(grid.Columns.Cast<DataGridViewColumn>().Select(c => ValueOf(row, (GridColumn)c.Tag)).ToArray());
            grid.ReadOnly = !OptionsBehavior.Editable || OptionsBehavior.ReadOnly;
            grid.ColumnHeadersVisible = OptionsView.ShowColumnHeaders;
            grid.RowHeadersVisible = OptionsView.ShowIndicator;
            var focused = Appearance.FocusedRow;
            if (!focused.BackColor.IsEmpty)
            {
                grid.DefaultCellStyle.SelectionBackColor = focused.BackColor;
                grid.DefaultCellStyle.SelectionForeColor = focused.ForeColor.IsEmpty ? SystemColors.ControlText : focused.ForeColor;
            }
            grid.ResumeLayout();
            syncing = false;
            if (!IsValidRowHandle(focusedRowHandle)) focusedRowHandle = GridControl.InvalidRowHandle;
            ShowFocus();
        }

        // Makes the grid's current row the focused row (none when no row is focused).
        void ShowFocus()
        {
            if (grid == null || GridControl?.MainView != this) return;
            syncing = true;
            if (IsValidRowHandle(focusedRowHandle) && focusedRowHandle < grid.Rows.Count && grid.Columns.Count > 0)
            {
                grid.CurrentCell = grid.Rows[focusedRowHandle].Cells[0];
                grid.Rows[focusedRowHandle].Selected = true;
            }
            else
            {
                grid.CurrentCell = null;
                grid.ClearSelection();
            }
            syncing = false;
            grid.Invalidate();
        }
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public class GridColumn : Component
    {
        string fieldName, caption;
        int visibleIndex = -1;

        internal GridView View;

        public string Name { get; set; }
        public string FieldName { get { return fieldName; } set { fieldName = value; View?.LayoutChanged(); } }
        public string Caption { get { return caption; } set { caption = value; View?.LayoutChanged(); } }

        // Shown columns have a VisibleIndex of 0 or more; hidden ones have -1.
        public int VisibleIndex { get { return visibleIndex; } set { visibleIndex = Math.Max(-1, value); View?.LayoutChanged(); } }
        public bool Visible
        {
            get { return visibleIndex >= 0; }
            set
            {
                if (value == Visible) return;
                VisibleIndex = value ? (View?.Columns.Count(c => c.Visible) ?? 0) : -1;
            }
        }

        public ColumnSortOrder SortOrder
        {
            get { return View?.SortInfo.FirstOrDefault(i => i.Column == this)?.SortOrder ?? ColumnSortOrder.None; }
            set
            {
                if (View == null) return;
                var info = View.SortInfo.FirstOrDefault(i => i.Column == this);
                if (info != null) View.SortInfo.Remove(info);
                if (value != ColumnSortOrder.None) View.SortInfo.Add(new GridColumnSortInfo(this, value));
            }
        }
    }

    public class GridColumnCollection : Collection<GridColumn>
    {
        readonly GridView view;
        internal GridColumnCollection(GridView view) { this.view = view; }

        public GridColumn this[string fieldName] => this.FirstOrDefault(c => c.FieldName == fieldName);
        public void AddRange(GridColumn[] columns) { foreach (var c in columns) Add(c); }
        public GridColumn AddField(string fieldName)
        {
            var column = new GridColumn { FieldName = fieldName, Caption = fieldName };
            Add(column);
            return column;
        }

        protected override void InsertItem(int index, GridColumn item) { item.View = view; base.InsertItem(index, item); view.LayoutChanged(); }
        protected override void RemoveItem(int index) { this[index].View = null; base.RemoveItem(index); view.LayoutChanged(); }
        protected override void ClearItems() { foreach (var c in this) c.View = null; base.ClearItems(); view.LayoutChanged(); }
    }

    public class GridColumnSortInfo
    {
        public GridColumnSortInfo(GridColumn column, ColumnSortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        public GridColumn Column { get; }
        public ColumnSortOrder SortOrder { get; }
    }

    // The sort keys, first to last.
    public class GridColumnSortInfoCollection : Collection<GridColumnSortInfo>
    {
        readonly GridView view;
        internal GridColumnSortInfoCollection(GridView view) { this.view = view; }

        public void AddRange(GridColumnSortInfo[] infos) { foreach (var i in infos) Add(i); }
        protected override void InsertItem(int index, GridColumnSortInfo item) { base.InsertItem(index, item); view.LayoutChanged(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); view.LayoutChanged(); }
        protected override void ClearItems() { base.ClearItems(); view.LayoutChanged(); }
    }
}
