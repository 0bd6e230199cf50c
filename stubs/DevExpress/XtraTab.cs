// Stand-in for DevExpress XtraTab: a tab control whose page headers, close buttons and custom header buttons are a Windows Forms tool strip.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraTab.Buttons;
using DevExpress.XtraTab.ViewInfo;

namespace DevExpress.XtraTab
{
    public enum TabHeaderLocation { Top, Bottom, Left, Right }

    public enum ClosePageButtonShowMode
    {
        Default, InActiveTabPageHeader, InAllTabPageHeaders, InTabControlHeader,
        InActiveTabPageAndTabControlHeader, InAllTabPagesAndTabControlHeader, InActiveTabPageHeaderAndOnMouseHover
    }

    public class TabPageChangedEventArgs : EventArgs
    {
        public TabPageChangedEventArgs(XtraTabPage prevPage, XtraTabPage page) { PrevPage = prevPage; Page = page; }
        public XtraTabPage PrevPage { get; }
        public XtraTabPage Page { get; }
    }

    public delegate void TabPageChangedEventHandler(object sender, TabPageChangedEventArgs e);

    public class XtraTabPage : Panel
    {
        string tooltip = "";
        Image image;
        bool pageEnabled = true;

        public XtraTabPage() { }

        public override string Text { get => base.Text; set { base.Text = value; TabControl?.RefreshHeader(); } }
        public string Tooltip { get => tooltip; set { tooltip = value ?? ""; TabControl?.RefreshHeader(); } }
        public Image Image { get => image; set { image = value; TabControl?.RefreshHeader(); } }
        // A disabled page's header can't be clicked.
        public bool PageEnabled { get => pageEnabled; set { pageEnabled = value; TabControl?.RefreshHeader(); } }
        public XtraTabControl TabControl { get; internal set; }
    }

    public class XtraTabPageCollection : IEnumerable<XtraTabPage>
    {
        readonly XtraTabControl owner;
        readonly List<XtraTabPage> pages = new List<XtraTabPage>();

        internal XtraTabPageCollection(XtraTabControl owner) { this.owner = owner; }

        public int Count => pages.Count;
        public XtraTabPage this[int index] => pages[index];
        public int IndexOf(XtraTabPage page) => pages.IndexOf(page);
        public bool Contains(XtraTabPage page) => pages.Contains(page);

        public void Add(XtraTabPage page) => Insert(pages.Count, page);
        public void AddRange(XtraTabPage[] range) { foreach (var page in range) Add(page); }

        public void Insert(int index, XtraTabPage page)
        {
            if (pages.Contains(page)) return;
            pages.Insert(index, page);
            owner.PageAdded(page);
        }

        public void Remove(XtraTabPage page)
        {
            int index = pages.IndexOf(page);
            if (index >= 0) RemoveAt(index);
        }

        public void RemoveAt(int index)
        {
            var page = pages[index];
            pages.RemoveAt(index);
            owner.PageRemoved(page, index);
        }

        public IEnumerator<XtraTabPage> GetEnumerator() => pages.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => pages.GetEnumerator();
    }

    public class XtraTabControl : Control, ISupportInitialize
    {
        readonly ToolStrip header = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, AutoSize = false, ShowItemToolTips = true, CanOverflow = true };
        XtraTabPage selected, pendingSelected;
        int initializing;
        TabHeaderLocation headerLocation = TabHeaderLocation.Top;
        ClosePageButtonShowMode closeMode = ClosePageButtonShowMode.Default;

        public XtraTabControl()
        {
            TabPages = new XtraTabPageCollection(this);
            CustomHeaderButtons = new CustomHeaderButtonCollection(this);
            Controls.Add(header);
        }

        public event TabPageChangedEventHandler SelectedPageChanged;
        public event EventHandler CloseButtonClick;
        public event CustomHeaderButtonEventHandler CustomHeaderButtonClick;

        public XtraTabPageCollection TabPages { get; }
        public CustomHeaderButtonCollection CustomHeaderButtons { get; }
        /// <summary>
        /// BorderStyle, BorderStylePage and ToolTipController are stored here but never read, so
        /// the tool strip draws no chosen border and shows header tooltips itself. DevExpress draws
        /// the selected borders and shows header hints through the given controller.
        /// </summary>
        public BorderStyles BorderStyle { get; set; }
        public BorderStyles BorderStylePage { get; set; }
        public ToolTipController ToolTipController { get; set; }

        public TabHeaderLocation HeaderLocation
        {
            get => headerLocation;
            set
            {
                headerLocation = value;
                bool vertical = value == TabHeaderLocation.Left || value == TabHeaderLocation.Right;
                header.LayoutStyle = vertical ? ToolStripLayoutStyle.VerticalStackWithOverflow : ToolStripLayoutStyle.HorizontalStackWithOverflow;
                PerformLayout();
            }
        }

        public ClosePageButtonShowMode ClosePageButtonShowMode { get => closeMode; set { closeMode = value; RefreshHeader(); } }

        public XtraTabPage SelectedTabPage
        {
            get => selected;
            set
            {
                if (value != null && !TabPages.Contains(value)) { pendingSelected = value; return; }
                Select(value);
            }
        }

        public int SelectedTabPageIndex
        {
            get => selected == null ? -1 : TabPages.IndexOf(selected);
            set => Select(value >= 0 && value < TabPages.Count ? TabPages[value] : null);
        }

        // While the designer sets the control up, page changes raise no events.
        public void BeginInit() { initializing++; }
        public void EndInit() { if (initializing > 0) initializing--; RefreshHeader(); }

        void Select(XtraTabPage page)
        {
            if (page == selected) return;
            var prev = selected;
            selected = page;
            foreach (var p in TabPages) p.Visible = p == page;
            RefreshHeader();
            PerformLayout();
            if (initializing == 0) SelectedPageChanged?.Invoke(this, new TabPageChangedEventArgs(prev, page));
        }

        internal void PageAdded(XtraTabPage page)
        {
            page.TabControl = this;
            page.Visible = false;
            Controls.Add(page);
            if (selected == null || page == pendingSelected)
            {
                if (page == pendingSelected) pendingSelected = null;
                Select(page);
            }
            else RefreshHeader();
            PerformLayout();
        }

        internal void PageRemoved(XtraTabPage page, int index)
        {
            page.TabControl = null;
            Controls.Remove(page);
            if (page == selected)
            {
                selected = null;
                var next = TabPages.Count == 0 ? null : TabPages[Math.Min(index, TabPages.Count - 1)];
                foreach (var p in TabPages) p.Visible = p == next;
                selected = next;
                if (initializing == 0) SelectedPageChanged?.Invoke(this, new TabPageChangedEventArgs(page, next));
            }
            RefreshHeader();
            PerformLayout();
        }

        bool ShowsPageClose(XtraTabPage page)
        {
            switch (closeMode)
            {
                case ClosePageButtonShowMode.InAllTabPageHeaders:
                case ClosePageButtonShowMode.InAllTabPagesAndTabControlHeader: return true;
                case ClosePageButtonShowMode.InActiveTabPageHeader:
                case ClosePageButtonShowMode.InActiveTabPageAndTabControlHeader:
                // Hover is not tracked in this stub, so this mode shows the close button only on
                // the active page. DevExpress also shows it on the page header under the mouse.
                case ClosePageButtonShowMode.InActiveTabPageHeaderAndOnMouseHover: return page == selected;
                default: return false;
            }
        }

        bool ShowsControlClose => closeMode == ClosePageButtonShowMode.InTabControlHeader
            || closeMode == ClosePageButtonShowMode.InActiveTabPageAndTabControlHeader
            || closeMode == ClosePageButtonShowMode.InAllTabPagesAndTabControlHeader;

        // Rebuilds the header strip: a button per page, its close button, then the custom buttons on the far side.
        internal void RefreshHeader()
        {
            header.SuspendLayout();
            header.Items.Clear();
            foreach (var page in TabPages)
            {
                var p = page;
                var tab = new DevExpress.XtraBars.ButtonView { Text = p.Text, Image = p.Image, Checked = p == selected, ToolTipText = p.Tooltip, AutoToolTip = false, Enabled = p.PageEnabled };
                tab.DisplayStyle = p.Image != null ? ToolStripItemDisplayStyle.ImageAndText : ToolStripItemDisplayStyle.Text;
                tab.Click += (s, e) => { Select(p); OnClick(EventArgs.Empty); };
                header.Items.Add(tab);
                if (ShowsPageClose(p))
                {
                    var close = new ToolStripButton("\u00d7") { ToolTipText = "Close", AutoToolTip = false, Margin = new Padding(0, 1, 6, 2) };
                    close.Click += (s, e) => CloseButtonClick?.Invoke(this, new ClosePageButtonEventArgs(p, p));
                    header.Items.Add(close);
                }
            }
            if (ShowsControlClose)
            {
                var close = new ToolStripButton("\u00d7") { Alignment = ToolStripItemAlignment.Right, ToolTipText = "Close", AutoToolTip = false };
                close.Click += (s, e) => { if (selected != null) CloseButtonClick?.Invoke(this, new ClosePageButtonEventArgs(selected, selected)); };
                header.Items.Add(close);
            }
            for (int i = CustomHeaderButtons.Count - 1; i >= 0; i--)
            {
                var button = CustomHeaderButtons[i];
                if (!button.Visible) continue;
                var item = new DevExpress.XtraBars.ButtonView
                {
                    Text = button.Caption,
                    Image = button.Image,
                    Alignment = ToolStripItemAlignment.Right,
                    Enabled = button.Enabled,
                    ToolTipText = string.IsNullOrEmpty(button.ToolTip) ? button.Caption : button.ToolTip,
                    AutoToolTip = false,
                };
                bool hasText = !string.IsNullOrEmpty(button.Caption);
                item.DisplayStyle = button.Image != null && hasText ? ToolStripItemDisplayStyle.ImageAndText
                    : button.Image != null ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.Text;
                item.Click += (s, e) => CustomHeaderButtonClick?.Invoke(this, new CustomHeaderButtonEventArgs(button));
                header.Items.Add(item);
            }
            header.ResumeLayout();
            // Right-aligned items are placed by their previous width, so a second pass settles them.
            header.PerformLayout();
            PerformLayout();
        }

        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            Rectangle area = ClientRectangle;
            bool vertical = headerLocation == TabHeaderLocation.Left || headerLocation == TabHeaderLocation.Right;
            Size wanted = header.GetPreferredSize(vertical ? new Size(0, area.Height) : new Size(area.Width, 0));
            int extent = vertical ? Math.Max(wanted.Width, 24) : Math.Max(wanted.Height, 25);
            Rectangle content;
            switch (headerLocation)
            {
                case TabHeaderLocation.Bottom:
                    header.SetBounds(area.Left, area.Bottom - extent, area.Width, extent);
                    content = new Rectangle(area.Left, area.Top, area.Width, area.Height - extent);
                    break;
                case TabHeaderLocation.Left:
                    header.SetBounds(area.Left, area.Top, extent, area.Height);
                    content = new Rectangle(area.Left + extent, area.Top, area.Width - extent, area.Height);
                    break;
                case TabHeaderLocation.Right:
                    header.SetBounds(area.Right - extent, area.Top, extent, area.Height);
                    content = new Rectangle(area.Left, area.Top, area.Width - extent, area.Height);
                    break;
                default:
                    header.SetBounds(area.Left, area.Top, area.Width, extent);
                    content = new Rectangle(area.Left, area.Top + extent, area.Width, area.Height - extent);
                    break;
            }
            foreach (var page in TabPages) page.Bounds = content;
        }
    }
}

namespace DevExpress.XtraTab.Buttons
{
    public class CustomHeaderButton
    {
        /// <summary>
        /// The last argument is ignored. Kind, Width, ImageLocation, Appearance and SuperTip are
        /// kept but never read by RefreshHeader, which shows only Caption and Image. DevExpress
        /// draws a predefined glyph for Kind and applies the width, image placement and appearance.
        /// </summary>
        public CustomHeaderButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, ImageLocation imageLocation,
            Image image, AppearanceObject appearance, string toolTip, object tag, SuperToolTip superTip, bool enableImageTransparency)
        {
            Kind = kind; Caption = caption; Width = width; Enabled = enabled; Visible = visible; ImageLocation = imageLocation;
            Image = image; Appearance = appearance; ToolTip = toolTip; Tag = tag; SuperTip = superTip;
        }

        public ButtonPredefines Kind { get; set; }
        public string Caption { get; set; } = "";
        public int Width { get; set; } = -1;
        public bool Enabled { get; set; } = true;
        public bool Visible { get; set; } = true;
        public ImageLocation ImageLocation { get; set; }
        public Image Image { get; set; }
        public AppearanceObject Appearance { get; set; } = new AppearanceObject();
        public string ToolTip { get; set; } = "";
        public object Tag { get; set; }
        public SuperToolTip SuperTip { get; set; }
    }

    public class CustomHeaderButtonCollection : IEnumerable<CustomHeaderButton>
    {
        readonly XtraTabControl owner;
        readonly List<CustomHeaderButton> buttons = new List<CustomHeaderButton>();

        internal CustomHeaderButtonCollection(XtraTabControl owner) { this.owner = owner; }

        public int Count => buttons.Count;
        public CustomHeaderButton this[int index] => buttons[index];
        /// <summary>
        /// RefreshHeader copies each button's values into new strip items, so a change to a button
        /// after it is added appears only at the next rebuild. In DevExpress, the header updates
        /// when a button's properties change.
        /// </summary>
        public void Add(CustomHeaderButton button) { buttons.Add(button); owner.RefreshHeader(); }
        public void AddRange(CustomHeaderButton[] range) { buttons.AddRange(range); owner.RefreshHeader(); }
        public IEnumerator<CustomHeaderButton> GetEnumerator() => buttons.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => buttons.GetEnumerator();
    }
}

namespace DevExpress.XtraTab.ViewInfo
{
    public class ClosePageButtonEventArgs : EventArgs
    {
        public ClosePageButtonEventArgs(XtraTabPage prevPage, XtraTabPage page) { PrevPage = prevPage; Page = page; }
        public XtraTabPage PrevPage { get; }
        public XtraTabPage Page { get; }
    }

    public class CustomHeaderButtonEventArgs : EventArgs
    {
        public CustomHeaderButtonEventArgs(CustomHeaderButton button) { Button = button; }
        public CustomHeaderButton Button { get; }
    }

    public delegate void CustomHeaderButtonEventHandler(object sender, CustomHeaderButtonEventArgs e);
}
