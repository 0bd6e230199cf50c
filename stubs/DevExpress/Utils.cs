// Stand-in for DevExpress.Utils: appearance settings, alignments and tool tips shared by the controls.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;

namespace DevExpress.Utils
{
    public enum DefaultBoolean { True, False, Default }
    public enum HorzAlignment { Default, Near, Center, Far }
    public enum VertAlignment { Default, Top, Center, Bottom }
    public enum WordWrap { Default, Wrap, NoWrap }

    public class AppearanceOptions
    {
        readonly AppearanceObject owner;
        bool useForeColor, useBackColor, useFont, useTextOptions, useImage, useBorderColor;

        public AppearanceOptions(AppearanceObject owner) { this.owner = owner; }

        public bool UseForeColor { get => useForeColor; set { useForeColor = value; owner.RaiseChanged(); } }
        public bool UseBackColor { get => useBackColor; set { useBackColor = value; owner.RaiseChanged(); } }
        public bool UseFont { get => useFont; set { useFont = value; owner.RaiseChanged(); } }
        public bool UseTextOptions { get => useTextOptions; set { useTextOptions = value; owner.RaiseChanged(); } }
        public bool UseImage { get => useImage; set { useImage = value; owner.RaiseChanged(); } }
        public bool UseBorderColor { get => useBorderColor; set { useBorderColor = value; owner.RaiseChanged(); } }
    }

    public class TextOptions
    {
        readonly AppearanceObject owner;
        HorzAlignment hAlignment;
        VertAlignment vAlignment;
        WordWrap wordWrap;

        public TextOptions(AppearanceObject owner) { this.owner = owner; }

        public HorzAlignment HAlignment { get => hAlignment; set { hAlignment = value; owner.RaiseChanged(); } }
        public VertAlignment VAlignment { get => vAlignment; set { vAlignment = value; owner.RaiseChanged(); } }
        public WordWrap WordWrap { get => wordWrap; set { wordWrap = value; owner.RaiseChanged(); } }

        // The Windows Forms content alignment matching HAlignment/VAlignment.
        public ContentAlignment ToContentAlignment(ContentAlignment fallback)
        {
            int col = hAlignment == HorzAlignment.Center ? 1 : hAlignment == HorzAlignment.Far ? 2 : hAlignment == HorzAlignment.Near ? 0 : -1;
            int row = vAlignment == VertAlignment.Center ? 1 : vAlignment == VertAlignment.Bottom ? 2 : vAlignment == VertAlignment.Top ? 0 : -1;
            int fb = (int)fallback, fcol = 0, frow = 0;
            while (fb > 4 && fb % 16 == 0) { fb /= 16; frow++; }
            fcol = fb == 1 ? 0 : fb == 2 ? 1 : 2;
            if (col < 0) col = fcol;
            if (row < 0) row = frow;
            return (ContentAlignment)((1 << col) << (4 * row));
        }
    }

    public class AppearanceObject
    {
        Color foreColor = Color.Empty, backColor = Color.Empty, backColor2 = Color.Empty, borderColor = Color.Empty;
        Font font;
        Image image;
        ContentAlignment imageAlign = ContentAlignment.MiddleCenter;

        public AppearanceObject()
        {
            Options = new AppearanceOptions(this);
            TextOptions = new TextOptions(this);
        }

        // Raised whenever a value changes, so the control that owns the appearance can show it.
        public event EventHandler Changed;
        internal void RaiseChanged() => Changed?.Invoke(this, EventArgs.Empty);

        public AppearanceOptions Options { get; }
        public TextOptions TextOptions { get; }
        public Color ForeColor { get => foreColor; set { foreColor = value; Options.UseForeColor = true; } }
        public Color BackColor { get => backColor; set { backColor = value; Options.UseBackColor = true; } }
        public Color BackColor2 { get => backColor2; set { backColor2 = value; RaiseChanged(); } }
        public Color BorderColor { get => borderColor; set { borderColor = value; Options.UseBorderColor = true; } }
        public Font Font { get => font; set { font = value; Options.UseFont = true; } }
        public Image Image { get => image; set { image = value; Options.UseImage = true; } }
        public ContentAlignment ImageAlign { get => imageAlign; set { imageAlign = value; RaiseChanged(); } }
    }

    public class SerializableAppearanceObject : AppearanceObject { }

    public class ToolTipItem
    {
        public string Text { get; set; }
        public Image Image { get; set; }
    }

    public class ToolTipItemCollection : List<ToolTipItem> { }

    public class SuperToolTip
    {
        public ToolTipItemCollection Items { get; } = new ToolTipItemCollection();

        // The joined text of the items, as a plain tool tip shows it.
        public override string ToString()
        {
            var parts = new List<string>();
            foreach (var item in Items) if (!string.IsNullOrEmpty(item.Text)) parts.Add(item.Text);
            return string.Join(Environment.NewLine, parts);
        }
    }

    /// <summary>
    /// The controller in this stub has no settings and shows nothing itself. Each item's own tool
    /// tip text is used as set, whereas a DevExpress ToolTipController shows and styles the tool
    /// tips of the controls it is assigned to.
    /// </summary>
    public class ToolTipController : Component
    {
        public ToolTipController() { }
        public ToolTipController(IContainer container) { container?.Add(this); }
    }
}

namespace DevExpress.Utils.Localization
{
    // Base of the localizers; the editors' Localizer derives from it.
    public abstract class XtraLocalizer<T> where T : struct
    {
        public abstract string GetLocalizedString(T id);
    }
}

namespace DevExpress.Data
{
    public enum ColumnSortOrder { None, Ascending, Descending }
}
