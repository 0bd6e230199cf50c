// Stand-in for DevExpress XtraEditors.Repository: the settings an editor shows, shared by the editors made from them.
using System;
using System.ComponentModel;
using System.Drawing;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;

namespace DevExpress.XtraEditors.Repository
{
    // Settings of an editor. Editors listen to Changed and show the new settings; EditValueChanging
    // and EditValueChanged are raised by every editor made from these settings.
    public abstract class RepositoryItem : Component, ISupportInitialize
    {
        bool readOnly;
        BorderStyles borderStyle;

        protected RepositoryItem()
        {
            Appearance = new AppearanceObject();
            Appearance.Changed += (s, e) => OnChanged();
        }

        public string Name { get; set; }
        public bool AutoHeight { get; set; } = true;
        public bool AllowFocused { get; set; } = true;
        public AppearanceObject Appearance { get; }
        public bool ReadOnly { get { return readOnly; } set { readOnly = value; OnChanged(); } }
        public BorderStyles BorderStyle { get { return borderStyle; } set { borderStyle = value; OnChanged(); } }

        public event ChangingEventHandler EditValueChanging;
        public event EventHandler EditValueChanged;
        internal event EventHandler Changed;

        protected void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);
        // While above zero, editors being made show their first value without raising the events.
        internal int Quiet;
        internal void RaiseEditValueChanging(object sender, ChangingEventArgs e) { if (Quiet == 0) EditValueChanging?.Invoke(sender, e); }
        internal void RaiseEditValueChanged(object sender, EventArgs e) { if (Quiet == 0) EditValueChanged?.Invoke(sender, e); }

        // An editor control that uses these settings (as a bar or cell shows it).
        public abstract BaseEdit CreateEditor();

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        char passwordChar;
        int maxLength;

        public char PasswordChar { get { return passwordChar; } set { passwordChar = value; OnChanged(); } }
        public int MaxLength { get { return maxLength; } set { maxLength = value; OnChanged(); } }
        public MaskProperties Mask { get; } = new MaskProperties();
        public override BaseEdit CreateEditor() => new TextEdit(this);
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit
    {
        public override BaseEdit CreateEditor() => new MemoEdit(this);
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        TextEditStyles textEditStyle;

        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        public TextEditStyles TextEditStyle { get { return textEditStyle; } set { textEditStyle = value; OnChanged(); } }
    }

    public class RepositoryItemSpinEdit : RepositoryItemButtonEdit
    {
        decimal minValue, maxValue, increment = 1;
        bool isFloatValue = true;

        // Both limits 0 means no limits.
        public decimal MinValue { get { return minValue; } set { minValue = value; OnChanged(); } }
        public decimal MaxValue { get { return maxValue; } set { maxValue = value; OnChanged(); } }
        public decimal Increment { get { return increment; } set { increment = value; OnChanged(); } }
        public bool IsFloatValue { get { return isFloatValue; } set { isFloatValue = value; OnChanged(); } }
        public override BaseEdit CreateEditor() => new SpinEdit(this);
    }

    public class RepositoryItemComboBox : RepositoryItemButtonEdit
    {
        int dropDownRows = 7;

        public RepositoryItemComboBox() { Items.Changed += (s, e) => OnChanged(); }
        public ComboBoxItemCollection Items { get; } = new ComboBoxItemCollection();
        public int DropDownRows { get { return dropDownRows; } set { dropDownRows = value; OnChanged(); } }
        public override BaseEdit CreateEditor() => new ComboBoxEdit(this);
    }

    // A combo box listing the installed font families.
    public class RepositoryItemFontEdit : RepositoryItemComboBox
    {
        public RepositoryItemFontEdit()
        {
            foreach (var family in FontFamily.Families) Items.Add(family.Name);
        }
        public override BaseEdit CreateEditor() => new FontEdit(this);
    }

    public class RepositoryItemColorEdit : RepositoryItemButtonEdit
    {
        public bool ShowCustomColors { get; set; } = true;
        public bool ShowSystemColors { get; set; } = true;
        public override BaseEdit CreateEditor() => new ColorEdit(this);
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption = "Check";

        public string Caption { get { return caption; } set { caption = value; OnChanged(); } }
        public override BaseEdit CreateEditor() => new CheckEdit(this);
    }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        PictureSizeMode sizeMode;

        public PictureSizeMode SizeMode { get { return sizeMode; } set { sizeMode = value; OnChanged(); } }
        public ContentAlignment PictureAlignment { get; set; } = ContentAlignment.MiddleCenter;
        public bool ShowMenu { get; set; } = true;
        public override BaseEdit CreateEditor() => new PictureEdit(this);
    }

    public class RepositoryItemProgressBar : RepositoryItem
    {
        int minimum, maximum = 100, step = 10;

        public int Minimum { get { return minimum; } set { minimum = value; OnChanged(); } }
        public int Maximum { get { return maximum; } set { maximum = value; OnChanged(); } }
        public int Step { get { return step; } set { step = value; OnChanged(); } }
        public bool ShowTitle { get; set; }
        public bool PercentView { get; set; } = true;
        public override BaseEdit CreateEditor() => new ProgressBarControl(this);
    }

    public class RepositoryItemMarqueeProgressBar : RepositoryItem
    {
        int marqueeAnimationSpeed = 100;

        public int MarqueeAnimationSpeed { get { return marqueeAnimationSpeed; } set { marqueeAnimationSpeed = value; OnChanged(); } }
        public bool ShowTitle { get; set; }
        public override BaseEdit CreateEditor() => new MarqueeProgressBarControl(this);
    }
}
