// Stand-in for DevExpress XtraBars: bars shown as Windows Forms menus, tool bars and status bars.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars
{
    public enum BarItemPaintStyle { Standard, Caption, CaptionInMenu, CaptionGlyph }
    public enum BarItemLinkAlignment { Default, Left, Right }
    public enum BarDockStyle { None, Left, Top, Right, Bottom, Standalone }
    [Flags] public enum BarCanDockStyle { None = 0, Floating = 1, Left = 2, Top = 4, Right = 8, Bottom = 16, Standalone = 32, All = 63 }
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing, OnlyInRuntime }
    public enum BarButtonStyle { Default, Check, DropDown, CheckDropDown }
    public enum BarStaticItemSize { None, Content, Spring }

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; }
        public BarItemLink Link { get; }
    }

    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public class HighlightedLinkChangedEventArgs : EventArgs
    {
        public HighlightedLinkChangedEventArgs(BarItemLink link, BarItemLink prevLink) { Link = link; PrevLink = prevLink; }
        public BarItemLink Link { get; }
        public BarItemLink PrevLink { get; }
    }

    public delegate void HighlightedLinkChangedEventHandler(object sender, HighlightedLinkChangedEventArgs e);

    // The appearance of an item or bar in its normal state.
    public class StateAppearances
    {
        public AppearanceObject Normal { get; } = new AppearanceObject();
    }

    public class LinkPersistInfo
    {
        public LinkPersistInfo(BarItem item) : this(item, false) { }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public BarItem Item { get; }
        public bool BeginGroup { get; }
    }

    // The designer's list of links; each entry becomes a link of the owning bar or sub-menu.
    public class LinksInfo : IEnumerable<LinkPersistInfo>
    {
        readonly List<LinkPersistInfo> entries = new List<LinkPersistInfo>();
        readonly BarItemLinkCollection links;

        internal LinksInfo(BarItemLinkCollection links) { this.links = links; }

        public int Count => entries.Count;
        public void Add(LinkPersistInfo info) { entries.Add(info); links.Add(info.Item, info.BeginGroup); }
        public void AddRange(LinkPersistInfo[] infos) { foreach (var info in infos) Add(info); }
        public IEnumerator<LinkPersistInfo> GetEnumerator() => entries.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => entries.GetEnumerator();
    }

    // One place where an item is shown (in a bar or a sub-menu), with the strip items that show it.
    public class BarItemLink
    {
        bool beginGroup;
        internal readonly List<ToolStripItem> Views = new List<ToolStripItem>();

        internal BarItemLink(BarItem item, object owner, bool beginGroup) { Item = item; Owner = owner; this.beginGroup = beginGroup; }

        internal object Owner { get; }
        public BarItem Item { get; }
        public bool BeginGroup { get => beginGroup; set { beginGroup = value; (Owner as Bar)?.Rebuild(); (Owner as BarSubItem)?.RefreshMenus(); } }

        public Bar Bar
        {
            get
            {
                if (Owner is Bar bar) return bar;
                var sub = Owner as BarSubItem;
                return sub == null || sub.Links.Count == 0 ? null : sub.Links[0].Bar;
            }
        }
    }

    public class BarItemLinkCollection : IEnumerable<BarItemLink>
    {
        readonly List<BarItemLink> links = new List<BarItemLink>();
        readonly object owner;
        readonly Action changed;

        internal BarItemLinkCollection(object owner, Action changed) { this.owner = owner; this.changed = changed; }

        public int Count => links.Count;
        public BarItemLink this[int index] => links[index];
        public BarItemLink Add(BarItem item) => Add(item, false);

        public BarItemLink Add(BarItem item, bool beginGroup)
        {
            var link = new BarItemLink(item, owner, beginGroup);
            links.Add(link);
            item.LinkList.Add(link);
            changed();
            return link;
        }

        public void Remove(BarItemLink link)
        {
            if (!links.Remove(link)) return;
            link.Item.LinkList.Remove(link);
            changed();
        }

        public void Clear()
        {
            foreach (var link in links) link.Item.LinkList.Remove(link);
            links.Clear();
            changed();
        }

        public IEnumerator<BarItemLink> GetEnumerator() => links.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => links.GetEnumerator();
    }

    internal enum StripKind { Menu, DropDown, Tool, Status }

    // A tool bar button sized to hold both its glyph and its caption (Mono measures the caption only).
    internal class ButtonView : ToolStripButton
    {
        public override Size GetPreferredSize(Size constrainingSize)
        {
            var size = base.GetPreferredSize(constrainingSize);
            if (Image == null || DisplayStyle != ToolStripItemDisplayStyle.ImageAndText) return size;
            Size image = ImageScaling == ToolStripItemImageScaling.SizeToFit && Owner != null ? Owner.ImageScalingSize : Image.Size;
            Size text = TextRenderer.MeasureText(Text, Font);
            bool stacked = TextImageRelation == TextImageRelation.ImageAboveText || TextImageRelation == TextImageRelation.TextAboveImage;
            var wanted = stacked
                ? new Size(Math.Max(text.Width, image.Width) + Padding.Horizontal + 8, text.Height + image.Height + Padding.Vertical + 6)
                : new Size(text.Width + image.Width + Padding.Horizontal + 10, Math.Max(text.Height, image.Height) + Padding.Vertical + 6);
            return new Size(Math.Max(size.Width, wanted.Width), Math.Max(size.Height, wanted.Height));
        }
    }

    public class BarItem : Component
    {
        string caption = "";
        bool enabled = true;
        BarItemVisibility visibility = BarItemVisibility.Always;
        Image glyph, largeGlyph;
        string hint = "";
        SuperToolTip superTip;
        BarItemPaintStyle paintStyle;
        BarItemLinkAlignment alignment;
        internal readonly List<BarItemLink> LinkList = new List<BarItemLink>();

        public BarItem()
        {
            ItemAppearance.Normal.Changed += (s, e) => Refresh();
        }

        public event ItemClickEventHandler ItemClick;

        public BarManager Manager { get; internal set; }
        public int Id { get; set; }
        public string Name { get; set; } = "";
        public IList<BarItemLink> Links => LinkList.AsReadOnly();
        public StateAppearances ItemAppearance { get; } = new StateAppearances();
        public AppearanceObject Appearance => ItemAppearance.Normal;

        public string Caption { get => caption; set { caption = value ?? ""; Refresh(); } }
        public bool Enabled { get => enabled; set { enabled = value; Refresh(); } }
        public BarItemVisibility Visibility { get => visibility; set { visibility = value; Refresh(); } }
        public Image Glyph { get => glyph; set { glyph = value; Refresh(); } }
        public Image LargeGlyph { get => largeGlyph; set { largeGlyph = value; Refresh(); } }
        public string Hint { get => hint; set { hint = value ?? ""; Refresh(); } }
        public SuperToolTip SuperTip { get => superTip; set { superTip = value; Refresh(); } }
        public BarItemPaintStyle PaintStyle { get => paintStyle; set { paintStyle = value; Refresh(); } }
        public BarItemLinkAlignment Alignment { get => alignment; set { alignment = value; Refresh(); } }

        public void PerformClick() => Clicked(LinkList.Count > 0 ? LinkList[0] : null);

        internal virtual void Clicked(BarItemLink link)
        {
            var e = new ItemClickEventArgs(this, link);
            ItemClick?.Invoke(this, e);
            Manager?.RaiseItemClick(e);
        }

        /// <summary>
        /// These bars have no customization mode, so an item set to OnlyInCustomizing is kept
        /// hidden here just like one set to Never. DevExpress shows such an item while the bars are
        /// being customized.
        /// </summary>
        internal bool ShownAtRunTime => visibility == BarItemVisibility.Always || visibility == BarItemVisibility.OnlyInRuntime;

        // Shows every change on all strip items of all links.
        internal void Refresh()
        {
            foreach (var link in LinkList)
            {
                foreach (var view in link.Views.ToArray()) Apply(view, link);
                (link.Owner as Bar)?.Host?.PerformLayout();
            }
        }

        internal virtual ToolStripItem CreateView(StripKind kind) =>
            kind == StripKind.Menu || kind == StripKind.DropDown ? new ToolStripMenuItem() : (ToolStripItem)new ButtonView();

        internal virtual void Apply(ToolStripItem view, BarItemLink link)
        {
            view.Visible = ShownAtRunTime;
            if (view is ToolStripSeparator) return;
            Image image = this is BarLargeButtonItem && largeGlyph != null ? largeGlyph : glyph;
            bool inMenu = view is ToolStripMenuItem || view.Owner is ToolStripDropDown;
            if (this is BarLargeButtonItem && !inMenu) view.TextImageRelation = TextImageRelation.ImageAboveText;
            view.DisplayStyle = inMenu ? ToolStripItemDisplayStyle.ImageAndText
                : image == null || paintStyle == BarItemPaintStyle.Caption ? ToolStripItemDisplayStyle.Text
                : paintStyle == BarItemPaintStyle.CaptionGlyph ? ToolStripItemDisplayStyle.ImageAndText : ToolStripItemDisplayStyle.Image;
            view.Image = inMenu && paintStyle == BarItemPaintStyle.Caption ? null : image;
            view.Enabled = enabled;
            view.AutoToolTip = false;
            // A super tip becomes a plain tool tip holding its items' joined texts, and only when
            // Hint is empty. DevExpress shows a super tip in its own window, with its items laid
            // out apart and their images.
            view.ToolTipText = !string.IsNullOrEmpty(hint) ? hint : superTip?.ToString() ?? "";
            view.Alignment = alignment == BarItemLinkAlignment.Right ? ToolStripItemAlignment.Right : ToolStripItemAlignment.Left;
            // Only the fore colour and font of the item's normal appearance reach the strip item.
            // Its back colour, border colour, image and text options are stored but ignored here,
            // while DevExpress paints bar items with them.
            var look = ItemAppearance.Normal;
            view.ForeColor = look.Options.UseForeColor ? look.ForeColor : Color.Empty;
            if (look.Options.UseFont && look.Font != null) view.Font = look.Font;
            view.Text = caption;
        }
    }

    public class BarButtonItem : BarItem
    {
        BarButtonStyle buttonStyle;
        bool down;

        public BarButtonItem() { }

        public BarButtonItem(BarManager manager, string caption)
        {
            Caption = caption;
            manager?.Items.Add(this);
        }

        public event ItemClickEventHandler DownChanged;

        public int GroupIndex { get; set; }
        public BarButtonStyle ButtonStyle { get => buttonStyle; set { buttonStyle = value; Refresh(); } }
        bool IsCheck => buttonStyle == BarButtonStyle.Check || buttonStyle == BarButtonStyle.CheckDropDown;

        // A pressed Check item releases the other Check items of its manager that share its GroupIndex.
        public bool Down
        {
            get => down;
            set
            {
                if (down == value) return;
                down = value;
                if (down && GroupIndex != 0 && Manager != null)
                    foreach (var other in Manager.Items.OfType<BarButtonItem>())
                        if (other != this && other.GroupIndex == GroupIndex && other.IsCheck) other.Down = false;
                Refresh();
                DownChanged?.Invoke(this, new ItemClickEventArgs(this, LinkList.Count > 0 ? LinkList[0] : null));
            }
        }

        internal override void Clicked(BarItemLink link)
        {
            if (IsCheck) Down = GroupIndex != 0 || !Down;
            base.Clicked(link);
        }

        internal override void Apply(ToolStripItem view, BarItemLink link)
        {
            base.Apply(view, link);
            bool shownDown = IsCheck && down;
            if (view is ToolStripMenuItem menu) menu.Checked = shownDown;
            else if (view is ToolStripButton button) button.Checked = shownDown;
        }
    }

    public class BarLargeButtonItem : BarButtonItem { }

    // The editor of an edit item, at the item's width (Mono measures hosted controls as zero wide).
    internal class EditView : ToolStripControlHost
    {
        public EditView(BaseEdit editor) : base(editor) { AutoSize = false; }
        public BaseEdit Editor => (BaseEdit)Control;
        public override Size GetPreferredSize(Size constrainingSize) => new Size(Width, Math.Max(Height, 22));
    }

    public class BarStaticItem : BarItem
    {
        BarStaticItemSize autoSize = BarStaticItemSize.Content;
        int width = 32;
        StringAlignment textAlignment = StringAlignment.Near;

        public BarStaticItemSize AutoSize { get => autoSize; set { autoSize = value; Refresh(); } }
        public int Width { get => width; set { width = value; Refresh(); } }
        public StringAlignment TextAlignment { get => textAlignment; set { textAlignment = value; Refresh(); } }

        internal override ToolStripItem CreateView(StripKind kind) =>
            kind == StripKind.Status ? new ToolStripStatusLabel { BorderSides = ToolStripStatusLabelBorderSides.Right, BorderStyle = Border3DStyle.Etched } : new ToolStripLabel();

        internal override void Apply(ToolStripItem view, BarItemLink link)
        {
            base.Apply(view, link);
            view.TextAlign = textAlignment == StringAlignment.Center ? ContentAlignment.MiddleCenter
                : textAlignment == StringAlignment.Far ? ContentAlignment.MiddleRight : ContentAlignment.MiddleLeft;
            view.AutoSize = autoSize != BarStaticItemSize.None;
            if (autoSize == BarStaticItemSize.None) view.Width = width;
            if (view is ToolStripStatusLabel label) label.Spring = autoSize == BarStaticItemSize.Spring;
        }
    }

    // An editor made from Edit (a text box for RepositoryItemTextEdit) shown in the bar.
    public class BarEditItem : BarItem
    {
        object editValue;
        int width = 100;
        RepositoryItem edit;

        public event EventHandler EditValueChanged;

        public int Width { get => width; set { width = value; Refresh(); } }

        public RepositoryItem Edit
        {
            get => edit;
            set
            {
                edit = value;
                foreach (var link in LinkList.ToArray()) { (link.Owner as Bar)?.Rebuild(); (link.Owner as BarSubItem)?.RefreshMenus(); }
            }
        }

        // The value shown by the editors (for a text edit, the text in its text box).
        public object EditValue
        {
            get
            {
                var shown = LinkList.SelectMany(l => l.Views).OfType<EditView>().FirstOrDefault();
                return shown != null ? shown.Editor.EditValue : editValue;
            }
            set
            {
                bool changed = !Equals(editValue, value);
                editValue = value;
                foreach (var view in LinkList.SelectMany(l => l.Views).OfType<EditView>())
                    if (!Equals(view.Editor.EditValue, value)) view.Editor.EditValue = value;
                if (changed) EditValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        internal override ToolStripItem CreateView(StripKind kind)
        {
            // Making the editor shows the item's value without raising the settings' change events.
            RepositoryItem settings = edit ?? new RepositoryItemTextEdit();
            BaseEdit editor;
            settings.Quiet++;
            try { editor = settings.CreateEditor(); editor.EditValue = editValue; }
            finally { settings.Quiet--; }
            editor.EditValueChanged += (s, e) => EditValue = editor.EditValue;
            return new EditView(editor);
        }

        internal override void Apply(ToolStripItem view, BarItemLink link)
        {
            view.Visible = ShownAtRunTime;
            view.Enabled = Enabled;
            view.ToolTipText = Hint;
            view.Alignment = Alignment == BarItemLinkAlignment.Right ? ToolStripItemAlignment.Right : ToolStripItemAlignment.Left;
            view.Width = width;
        }
    }

    public class BarSubItem : BarItem
    {
        int updating;
        readonly List<ToolStripDropDownItem> menus = new List<ToolStripDropDownItem>();

        public BarSubItem()
        {
            ItemLinks = new BarItemLinkCollection(this, RefreshMenus);
            LinksPersistInfo = new LinksInfo(ItemLinks);
        }

        public BarItemLinkCollection ItemLinks { get; }
        public LinksInfo LinksPersistInfo { get; }

        public BarItemLink AddItem(BarItem item) => ItemLinks.Add(item);
        public void BeginUpdate() => updating++;
        public void EndUpdate() { if (updating > 0 && --updating == 0) RefreshMenus(); }

        internal override ToolStripItem CreateView(StripKind kind)
        {
            ToolStripDropDownItem menu = kind == StripKind.Menu || kind == StripKind.DropDown ? new ToolStripMenuItem() : (ToolStripDropDownItem)new ToolStripDropDownButton();
            menus.Add(menu);
            Fill(menu);
            return menu;
        }

        internal override void Clicked(BarItemLink link) { }

        void Fill(ToolStripDropDownItem menu)
        {
            foreach (var link in ItemLinks) BarManager.AddViews(menu.DropDownItems, link, StripKind.DropDown);
        }

        // Shows the current links in every menu of this item.
        internal void RefreshMenus()
        {
            if (updating > 0) return;
            menus.RemoveAll(m => !LinkList.Any(l => l.Views.Contains(m)));
            foreach (var menu in menus)
            {
                BarManager.ForgetViews(menu.DropDownItems);
                menu.DropDownItems.Clear();
                Fill(menu);
            }
        }

        internal void Forget(ToolStripDropDownItem menu) => menus.Remove(menu);
    }

    /// <summary>
    /// Every option of a bar is only stored in this stub. Nothing reads these options, so the
    /// strips get no drag border (their grip is hidden), no size grip, no wrapping onto more rows
    /// and no quick customization button. In DevExpress, these switches turn exactly those features
    /// on or off.
    /// </summary>
    public class BarOptions
    {
        public bool AllowQuickCustomization { get; set; } = true;
        public bool DisableClose { get; set; }
        public bool DisableCustomization { get; set; }
        public bool DrawDragBorder { get; set; } = true;
        public bool DrawSizeGrip { get; set; }
        public bool MultiLine { get; set; }
        public bool UseWholeRow { get; set; }
    }

    public class Bar
    {
        bool visible = true;
        internal ToolStrip Strip;
        internal BarDockControl Host;

        public Bar()
        {
            ItemLinks = new BarItemLinkCollection(this, Rebuild);
            LinksPersistInfo = new LinksInfo(ItemLinks);
            BarAppearance.Normal.Changed += (s, e) => ApplyLook();
        }

        public BarManager Manager { get; internal set; }
        public string BarName { get; set; } = "";
        public string Text { get; set; } = "";
        public BarDockStyle DockStyle { get; set; } = BarDockStyle.Top;
        public BarCanDockStyle CanDockStyle { get; set; } = BarCanDockStyle.All;
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public Point FloatLocation { get; set; }
        public BarOptions OptionsBar { get; } = new BarOptions();
        public StateAppearances BarAppearance { get; } = new StateAppearances();
        public BarItemLinkCollection ItemLinks { get; }
        public LinksInfo LinksPersistInfo { get; }

        public bool Visible
        {
            get => visible;
            set
            {
                visible = value;
                if (Strip != null) Strip.Visible = value;
                Host?.PerformLayout();
            }
        }

        public BarItemLink AddItem(BarItem item) => ItemLinks.Add(item);

        /// <summary>
        /// A top-docked bar holding a sub-menu link becomes a menu strip here even when it is not
        /// the manager's MainMenu. In DevExpress, only the bar set as MainMenu acts as the main
        /// menu.
        /// </summary>
        internal StripKind Kind =>
            Manager != null && Manager.StatusBar == this ? StripKind.Status
            : Manager != null && Manager.MainMenu == this || DockStyle == BarDockStyle.Top && ItemLinks.Any(l => l.Item is BarSubItem) ? StripKind.Menu
            : StripKind.Tool;

        internal ToolStrip CreateStrip()
        {
            ToolStrip strip = Kind == StripKind.Menu ? new MenuStrip() : Kind == StripKind.Status ? new StatusStrip { SizingGrip = false } : new ToolStrip();
            strip.GripStyle = ToolStripGripStyle.Hidden;
            strip.AutoSize = false;
            strip.ShowItemToolTips = true;
            strip.Text = Text;
            strip.Visible = visible;
            Strip = strip;
            ApplyLook();
            Fill();
            return strip;
        }

        void Fill()
        {
            foreach (var link in ItemLinks) BarManager.AddViews(Strip.Items, link, Kind);
        }

        // Shows the current links again once the strip exists.
        internal void Rebuild()
        {
            if (Strip == null) return;
            Strip.SuspendLayout();
            BarManager.ForgetViews(Strip.Items);
            Strip.Items.Clear();
            Fill();
            Strip.ResumeLayout();
            Host?.PerformLayout();
        }

        void ApplyLook()
        {
            if (Strip == null) return;
            var look = BarAppearance.Normal;
            if (look.Options.UseBackColor && !look.BackColor.IsEmpty) Strip.BackColor = look.BackColor;
            if (look.Options.UseForeColor && !look.ForeColor.IsEmpty) Strip.ForeColor = look.ForeColor;
        }
    }

    // A side of the form that holds the strips of the bars docked there, and sizes itself to them.
    public class BarDockControl : Control
    {
        internal BarManager Manager;

        public BarDockControl()
        {
            SetStyle(ControlStyles.Selectable, false);
            TabStop = false;
        }

        bool Horizontal => Dock != DockStyle.Left && Dock != DockStyle.Right;

        IEnumerable<Bar> HostedBars => Manager == null ? Enumerable.Empty<Bar>()
            : Manager.Bars.Where(b => b.Host == this && b.Strip != null).OrderBy(b => b.DockRow).ThenBy(b => b.DockCol);

        internal void Host(Bar bar)
        {
            var strip = bar.CreateStrip();
            strip.Dock = Horizontal ? DockStyle.Top : DockStyle.Left;
            Controls.Add(strip);
            // Docking starts from the last child, so the first row goes last.
            var ordered = HostedBars.ToList();
            for (int i = 0; i < ordered.Count; i++) Controls.SetChildIndex(ordered[i].Strip, ordered.Count - 1 - i);
            PerformLayout();
        }

        // The strip's height follows its tallest shown item (Mono keeps strips at one fixed height).
        static int Thickness(ToolStrip strip, bool horizontal)
        {
            int extent = 0;
            foreach (ToolStripItem item in strip.Items)
            {
                if (!item.Available) continue;
                var size = item.GetPreferredSize(Size.Empty);
                extent = Math.Max(extent, horizontal ? size.Height + item.Margin.Vertical : size.Width + item.Margin.Horizontal);
            }
            extent += (horizontal ? strip.Padding.Vertical : strip.Padding.Horizontal) + 2;
            return Math.Max(extent, strip is StatusStrip ? 22 : strip is MenuStrip ? 24 : 25);
        }

        protected override void OnLayout(LayoutEventArgs e)
        {
            foreach (var bar in HostedBars)
            {
                int thickness = Thickness(bar.Strip, Horizontal);
                if (Horizontal && bar.Strip.Height != thickness) bar.Strip.Height = thickness;
                if (!Horizontal && bar.Strip.Width != thickness) bar.Strip.Width = thickness;
            }
            base.OnLayout(e);
            int extent = HostedBars.Where(b => b.Visible).Sum(b => Horizontal ? b.Strip.Height : b.Strip.Width);
            if (Horizontal && Height != extent) Height = extent;
            if (!Horizontal && Width != extent) Width = extent;
        }
    }

    public class BarDockControls : IEnumerable<BarDockControl>
    {
        readonly List<BarDockControl> controls = new List<BarDockControl>();
        readonly BarManager manager;

        internal BarDockControls(BarManager manager) { this.manager = manager; }

        public int Count => controls.Count;
        public BarDockControl this[int index] => controls[index];
        public void Add(BarDockControl control) { controls.Add(control); control.Manager = manager; }
        public IEnumerator<BarDockControl> GetEnumerator() => controls.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => controls.GetEnumerator();
    }

    public class Bars : IEnumerable<Bar>
    {
        readonly List<Bar> bars = new List<Bar>();
        readonly BarManager manager;

        internal Bars(BarManager manager) { this.manager = manager; }

        public int Count => bars.Count;
        public Bar this[int index] => bars[index];
        public void Add(Bar bar) { bars.Add(bar); bar.Manager = manager; manager.BarAdded(bar); }
        public void AddRange(Bar[] range) { foreach (var bar in range) Add(bar); }
        public IEnumerator<Bar> GetEnumerator() => bars.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => bars.GetEnumerator();
    }

    public class BarItems : IEnumerable<BarItem>
    {
        readonly List<BarItem> items = new List<BarItem>();
        readonly BarManager manager;

        internal BarItems(BarManager manager) { this.manager = manager; }

        public int Count => items.Count;
        public BarItem this[int index] => items[index];
        public bool Contains(BarItem item) => items.Contains(item);

        public void Add(BarItem item)
        {
            if (items.Contains(item)) return;
            items.Add(item);
            item.Manager = manager;
            if (!manager.Initializing && item.Id == 0) item.Id = manager.MaxItemId++;
        }

        public void AddRange(BarItem[] range) { foreach (var item in range) Add(item); }
        public IEnumerator<BarItem> GetEnumerator() => items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => items.GetEnumerator();
    }

    public class BarRepositoryItems : List<RepositoryItem> { }

    public class BarManager : Component, ISupportInitialize
    {
        Control form;
        int initializing;
        bool built;
        BarItemLink highlighted;

        public BarManager()
        {
            Bars = new Bars(this);
            Items = new BarItems(this);
            DockControls = new BarDockControls(this);
        }

        public BarManager(IContainer container) : this() { container?.Add(this); }

        public event ItemClickEventHandler ItemClick;
        public event HighlightedLinkChangedEventHandler HighlightedLinkChanged;

        public Bars Bars { get; }
        public BarItems Items { get; }
        public BarDockControls DockControls { get; }
        public BarRepositoryItems RepositoryItems { get; } = new BarRepositoryItems();
        public Bar MainMenu { get; set; }
        public Bar StatusBar { get; set; }
        public BarAndDockingController Controller { get; set; }
        public int MaxItemId { get; set; }
        /// <summary>
        /// These four switches are only stored. These bars offer no customization, no moving of
        /// bars and no toolbars pop-up menu for them to allow, all of which DevExpress bars
        /// provide.
        /// </summary>
        public bool AllowCustomization { get; set; } = true;
        public bool AllowQuickCustomization { get; set; } = true;
        public bool AllowMoveBarOnToolbar { get; set; } = true;
        public bool AllowShowToolbarsPopup { get; set; } = true;

        public Control Form
        {
            get => form;
            set
            {
                if (form != null) form.HandleCreated -= FormHandleCreated;
                form = value;
                if (form != null) form.HandleCreated += FormHandleCreated;
                if (initializing == 0) Build();
            }
        }

        internal bool Initializing => initializing > 0;
        public void BeginInit() => initializing++;
        public void EndInit() { if (initializing > 0 && --initializing == 0) Build(); }

        void FormHandleCreated(object sender, EventArgs e) { if (!built) Build(); }

        internal void BarAdded(Bar bar)
        {
            if (built) Place(bar);
        }

        // Turns every bar into a strip inside the dock control of its side.
        void Build()
        {
            if (form == null || DockControls.Count == 0) return;
            built = true;
            foreach (var bar in Bars) Place(bar);
        }

        void Place(Bar bar)
        {
            if (bar.Strip != null) return;
            // A bar docked None (which DevExpress shows floating at FloatLocation) or Standalone
            // is put in the top dock control here like a Top bar. CanDockStyle and FloatLocation
            // are not read, and the strips cannot be dragged to another side.
            var side = bar.DockStyle == BarDockStyle.Bottom ? DockStyle.Bottom : bar.DockStyle == BarDockStyle.Left ? DockStyle.Left
                : bar.DockStyle == BarDockStyle.Right ? DockStyle.Right : DockStyle.Top;
            var host = DockControls.FirstOrDefault(d => d.Dock == side) ?? DockControls.FirstOrDefault(d => d.Dock == DockStyle.Top);
            if (host == null) return;
            bar.Host = host;
            host.Host(bar);
        }

        internal void RaiseItemClick(ItemClickEventArgs e) => ItemClick?.Invoke(this, e);

        internal void Highlight(BarItemLink link)
        {
            if (link == highlighted) return;
            var prev = highlighted;
            highlighted = link;
            HighlightedLinkChanged?.Invoke(this, new HighlightedLinkChangedEventArgs(link, prev));
        }

        // Adds the strip items that show a link (and its group separator) to a strip or drop-down.
        internal static void AddViews(ToolStripItemCollection target, BarItemLink link, StripKind kind)
        {
            var item = link.Item;
            ToolStripSeparator separator = null;
            if (link.BeginGroup && target.Count > 0)
            {
                separator = new ToolStripSeparator { Tag = link };
                link.Views.Add(separator);
                target.Add(separator);
                item.Apply(separator, link);
            }
            var view = item.CreateView(kind);
            view.Tag = link;
            view.Click += (s, e) => item.Clicked(link);
            view.MouseEnter += (s, e) => item.Manager?.Highlight(link);
            view.MouseLeave += (s, e) => item.Manager?.Highlight(null);
            link.Views.Add(view);
            target.Add(view);
            item.Apply(view, link);
        }

        // Drops the strip items about to be cleared from their links, sub-menus included.
        internal static void ForgetViews(ToolStripItemCollection items)
        {
            foreach (ToolStripItem view in items)
            {
                if (!(view.Tag is BarItemLink link)) continue;
                link.Views.Remove(view);
                if (view is ToolStripDropDownItem menu)
                {
                    (link.Item as BarSubItem)?.Forget(menu);
                    ForgetViews(menu.DropDownItems);
                }
            }
        }
    }

    public class BarAndDockingControllerProperties
    {
        public bool AllowLinkLighting { get; set; } = true;
    }

    /// <summary>
    /// The controller in this stub is inert. No bar reads its paint style name or its link lighting
    /// setting, and its BeginInit and EndInit do nothing. In DevExpress, the bars of a manager take
    /// their look and their highlighting of links from the controller assigned to it.
    /// </summary>
    public class BarAndDockingController : Component, ISupportInitialize
    {
        public BarAndDockingController() { }
        public BarAndDockingController(IContainer container) { container?.Add(this); }
        public string PaintStyleName { get; set; } = "Default";
        public BarAndDockingControllerProperties PropertiesBar { get; } = new BarAndDockingControllerProperties();
        public void BeginInit() { }
        public void EndInit() { }
    }
}
