// Stand-in for DevExpress XtraEditors.Controls and Mask: editor buttons, border and text styles, event arguments and list items.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Forms;

namespace DevExpress.XtraEditors.Controls
{
    public enum ButtonPredefines { Glyph, Close, Right, Left, Up, Down, OK, Plus, Minus, Redo, Undo, Combo, Delete, Ellipsis, DropDown, SpinUp, SpinDown, SpinRight, SpinLeft, Search, Clear }
    public enum BorderStyles { Default, NoBorder, Simple, Flat, HotFlat, UltraFlat, Style3D, Office2003 }
    public enum TextEditStyles { Standard, DisableTextEditor, HideTextEditor }
    public enum PictureSizeMode { Clip, Stretch, Zoom, Squeeze, StretchHorizontal, StretchVertical }

    public class EditorButton
    {
        public EditorButton() : this(ButtonPredefines.Combo) { }
        public EditorButton(ButtonPredefines kind) { Kind = kind; }
        public ButtonPredefines Kind { get; set; }
        public string Caption { get; set; } = "";
        public bool Visible { get; set; } = true;
        public bool Enabled { get; set; } = true;
    }

    public class EditorButtonCollection : Collection<EditorButton>
    {
        public void AddRange(EditorButton[] buttons) { foreach (var b in buttons) Add(b); }
    }

    // Items of a combo box; raises Changed so the editors showing them can refill their lists.
    public class ComboBoxItemCollection : Collection<object>
    {
        internal event EventHandler Changed;
        public void AddRange(object[] items) { foreach (var i in items) base.InsertItem(Count, i); OnChanged(); }
        protected override void InsertItem(int index, object item) { base.InsertItem(index, item); OnChanged(); }
        protected override void SetItem(int index, object item) { base.SetItem(index, item); OnChanged(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); OnChanged(); }
        protected override void ClearItems() { base.ClearItems(); OnChanged(); }
        void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);
    }

    public class ChangingEventArgs : CancelEventArgs
    {
        public ChangingEventArgs(object oldValue, object newValue) { OldValue = oldValue; NewValue = newValue; }
        public object OldValue { get; }
        public object NewValue { get; set; }
    }
    public delegate void ChangingEventHandler(object sender, ChangingEventArgs e);

    public class ItemCheckingEventArgs : CancelEventArgs
    {
        public ItemCheckingEventArgs(int index, CheckState newValue, CheckState oldValue) { Index = index; NewValue = newValue; OldValue = oldValue; }
        public int Index { get; }
        public CheckState NewValue { get; set; }
        public CheckState OldValue { get; }
    }
    public delegate void ItemCheckingEventHandler(object sender, ItemCheckingEventArgs e);

    // An entry of a CheckedListBoxControl: a value with its check state, shown by the owning list.
    public class CheckedListBoxItem
    {
        CheckState checkState;
        internal CheckedListBoxControl Owner;

        public CheckedListBoxItem() { }
        public CheckedListBoxItem(object value) { Value = value; }
        public CheckedListBoxItem(object value, bool isChecked) : this(value, isChecked ? CheckState.Checked : CheckState.Unchecked) { }
        public CheckedListBoxItem(object value, CheckState checkState) { Value = value; this.checkState = checkState; }

        public object Value { get; set; }
        public string Description { get; set; }
        public bool Enabled { get; set; } = true;

        public CheckState CheckState
        {
            get { return Owner != null ? Owner.StateOf(this) : checkState; }
            set { checkState = value; Owner?.ShowState(this, value); }
        }

        public void InvertCheckState() => CheckState = CheckState == CheckState.Checked ? CheckState.Unchecked : CheckState.Checked;

        public override string ToString() => Description ?? Value?.ToString() ?? "";
    }

    // The items of a CheckedListBoxControl, kept in the list box itself.
    public class CheckedListBoxItemCollection : IEnumerable<CheckedListBoxItem>
    {
        readonly CheckedListBoxControl owner;
        internal CheckedListBoxItemCollection(CheckedListBoxControl owner) { this.owner = owner; }

        ListBox.ObjectCollection List => owner.BaseItems;
        public int Count => List.Count;
        public CheckedListBoxItem this[int index] => (CheckedListBoxItem)List[index];

        public int Add(object value) => Add(value, CheckState.Unchecked);
        public int Add(object value, bool isChecked) => Add(value, isChecked ? CheckState.Checked : CheckState.Unchecked);
        public int Add(object value, CheckState state) => Add(value as CheckedListBoxItem ?? new CheckedListBoxItem(value, state));
        public int Add(CheckedListBoxItem item)
        {
            var state = item.CheckState;
            item.Owner = owner;
            int index = List.Add(item);
            owner.ShowState(item, state);
            return index;
        }
        public void AddRange(object[] values) { foreach (var v in values) Add(v); }
        public void Remove(object value) { int i = IndexOf(value); if (i >= 0) RemoveAt(i); }
        public void RemoveAt(int index) { this[index].Owner = null; List.RemoveAt(index); }
        public void Clear() { foreach (var i in this) i.Owner = null; List.Clear(); }
        public bool Contains(object value) => IndexOf(value) >= 0;
        public int IndexOf(object value)
        {
            for (int i = 0; i < Count; i++)
                if (ReferenceEquals(this[i], value) || Equals(this[i].Value, value)) return i;
            return -1;
        }
        public IEnumerator<CheckedListBoxItem> GetEnumerator()
        {
            var items = new List<CheckedListBoxItem>();
            foreach (CheckedListBoxItem i in List) items.Add(i);
            return items.GetEnumerator();
        }
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => GetEnumerator();
    }
}

namespace DevExpress.XtraEditors.Mask
{
    public enum MaskType { None, DateTime, DateTimeAdvancingCaret, Numeric, RegEx, Regular, Simple, Custom }

    public class MaskProperties
    {
        public string EditMask { get; set; } = "";
        public MaskType MaskType { get; set; }
        public bool UseMaskAsDisplayFormat { get; set; }
    }
}
