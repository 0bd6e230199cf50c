// Stand-in for DevExpress XtraForm, XtraUserControl, XtraMessageBox, SkinManager and the editors' Localizer, on Windows Forms.
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using Strings = DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors
{
    /// <summary>
    /// This stub draws as a plain Windows Forms window with no skin painting, unlike DevExpress
    /// XtraForm, which paints its title bar and borders with the current skin once form skins are
    /// enabled.
    /// </summary>
    public class XtraForm : Form
    {
        public XtraForm() { Appearance.Changed += (s, e) => XtraUserControl.ApplyAppearance(this, Appearance); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public Image BackgroundImageStore { get => BackgroundImage; set => BackgroundImage = value; }
        public ImageLayout BackgroundImageLayoutStore { get => BackgroundImageLayout; set => BackgroundImageLayout = value; }
    }

    public class XtraUserControl : UserControl
    {
        public XtraUserControl() { Appearance.Changed += (s, e) => ApplyAppearance(this, Appearance); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();

        // Shows the colours and font that the appearance says to use.
        internal static void ApplyAppearance(Control control, AppearanceObject look)
        {
            if (look.Options.UseBackColor && !look.BackColor.IsEmpty) control.BackColor = look.BackColor;
            if (look.Options.UseForeColor && !look.ForeColor.IsEmpty) control.ForeColor = look.ForeColor;
            if (look.Options.UseFont && look.Font != null) control.Font = look.Font;
        }
    }

    // A message box whose button captions come from Localizer.Active.
    public static class XtraMessageBox
    {
        public static DialogResult Show(string text) => Show(null, text, "", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(string text, string caption) => Show(null, text, caption, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) => Show(null, text, caption, buttons, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => Show(null, text, caption, buttons, icon, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => Show(owner, text, caption, buttons, icon, MessageBoxDefaultButton.Button1);

        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton)
        {
            using (var form = new MessageForm(text, caption, buttons, icon, defaultButton, owner != null))
                return owner != null ? form.ShowDialog(owner) : form.ShowDialog();
        }

        /// <summary>
        /// This stub builds the dialog as a plain Windows Forms window laid out by hand, unlike
        /// DevExpress XtraMessageBox, which draws a dialog painted with the current skin.
        /// </summary>
        class MessageForm : Form
        {
            // Laid out by hand: icon, then the text, then the buttons on the right below them.
            public MessageForm(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton, bool hasOwner)
            {
                Text = caption ?? "";
                FormBorderStyle = FormBorderStyle.FixedDialog;
                MinimizeBox = MaximizeBox = false;
                ShowInTaskbar = false;
                StartPosition = hasOwner ? FormStartPosition.CenterParent : FormStartPosition.CenterScreen;

                int left = 12, bottom = 12;
                Icon iconImage = IconOf(icon);
                if (iconImage != null)
                {
                    Controls.Add(new PictureBox { Image = iconImage.ToBitmap(), SizeMode = PictureBoxSizeMode.AutoSize, Location = new Point(12, 12) });
                    left = 12 + iconImage.Width + 12;
                    bottom = 12 + iconImage.Height;
                }
                Size textSize = TextRenderer.MeasureText(text ?? "", Font, new Size(520, 0), TextFormatFlags.WordBreak);
                var label = new Label { Text = text ?? "", AutoSize = false, Location = new Point(left, 16), Size = new Size(textSize.Width + 4, textSize.Height + 2) };
                Controls.Add(label);
                bottom = Math.Max(bottom, label.Bottom) + 16;

                var results = ResultsOf(buttons);
                var row = new Button[results.Length];
                int rowWidth = 0;
                for (int i = 0; i < results.Length; i++)
                {
                    row[i] = new Button { Text = CaptionOf(results[i]), DialogResult = results[i] };
                    row[i].Size = new Size(Math.Max(75, TextRenderer.MeasureText(row[i].Text, Font).Width + 20), 25);
                    rowWidth += row[i].Width + (i > 0 ? 6 : 0);
                }
                int width = Math.Max(label.Right + 12, rowWidth + 24);
                int x = width - 12 - rowWidth;
                for (int i = 0; i < row.Length; i++)
                {
                    row[i].Location = new Point(x, bottom);
                    x += row[i].Width + 6;
                    Controls.Add(row[i]);
                    if (results[i] == DialogResult.Cancel || results.Length == 1) CancelButton = row[i];
                }
                ClientSize = new Size(width, bottom + 25 + 12);
                var defaultControl = row[Math.Min((int)defaultButton / 0x100, row.Length - 1)];
                AcceptButton = defaultControl;
                ActiveControl = defaultControl;
            }

            static DialogResult[] ResultsOf(MessageBoxButtons buttons)
            {
                switch (buttons)
                {
                    case MessageBoxButtons.OKCancel: return new[] { DialogResult.OK, DialogResult.Cancel };
                    case MessageBoxButtons.AbortRetryIgnore: return new[] { DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore };
                    case MessageBoxButtons.YesNoCancel: return new[] { DialogResult.Yes, DialogResult.No, DialogResult.Cancel };
                    case MessageBoxButtons.YesNo: return new[] { DialogResult.Yes, DialogResult.No };
                    case MessageBoxButtons.RetryCancel: return new[] { DialogResult.Retry, DialogResult.Cancel };
                    default: return new[] { DialogResult.OK };
                }
            }

            static string CaptionOf(DialogResult result)
            {
                var localizer = Strings.Localizer.Active;
                switch (result)
                {
                    case DialogResult.Cancel: return localizer.GetLocalizedString(Strings.StringId.XtraMessageBoxCancelButtonText);
                    case DialogResult.Yes: return localizer.GetLocalizedString(Strings.StringId.XtraMessageBoxYesButtonText);
                    case DialogResult.No: return localizer.GetLocalizedString(Strings.StringId.XtraMessageBoxNoButtonText);
                    case DialogResult.Abort: return localizer.GetLocalizedString(Strings.StringId.XtraMessageBoxAbortButtonText);
                    case DialogResult.Retry: return localizer.GetLocalizedString(Strings.StringId.XtraMessageBoxRetryButtonText);
                    case DialogResult.Ignore: return localizer.GetLocalizedString(Strings.StringId.XtraMessageBoxIgnoreButtonText);
                    default: return localizer.GetLocalizedString(Strings.StringId.XtraMessageBoxOkButtonText);
                }
            }

            static Icon IconOf(MessageBoxIcon icon)
            {
                switch (icon)
                {
                    case MessageBoxIcon.Error: return SystemIcons.Error;
                    case MessageBoxIcon.Warning: return SystemIcons.Warning;
                    case MessageBoxIcon.Information: return SystemIcons.Information;
                    case MessageBoxIcon.Question: return SystemIcons.Question;
                    default: return null;
                }
            }
        }
    }
}

namespace DevExpress.XtraEditors.Controls
{
    public enum StringId
    {
        XtraMessageBoxOkButtonText,
        XtraMessageBoxCancelButtonText,
        XtraMessageBoxYesButtonText,
        XtraMessageBoxNoButtonText,
        XtraMessageBoxAbortButtonText,
        XtraMessageBoxRetryButtonText,
        XtraMessageBoxIgnoreButtonText,
    }

    // The strings the editors show; Active is the one in use, replaced by a subclass to translate them.
    public class Localizer : DevExpress.Utils.Localization.XtraLocalizer<StringId>
    {
        static Localizer active = new Localizer();

        public static Localizer Active { get => active; set => active = value ?? new Localizer(); }

        public override string GetLocalizedString(StringId id)
        {
            switch (id)
            {
                case StringId.XtraMessageBoxOkButtonText: return "OK";
                case StringId.XtraMessageBoxCancelButtonText: return "Cancel";
                case StringId.XtraMessageBoxYesButtonText: return "Yes";
                case StringId.XtraMessageBoxNoButtonText: return "No";
                case StringId.XtraMessageBoxAbortButtonText: return "Abort";
                case StringId.XtraMessageBoxRetryButtonText: return "Retry";
                case StringId.XtraMessageBoxIgnoreButtonText: return "Ignore";
                default: return id.ToString();
            }
        }
    }
}

namespace DevExpress.Skins
{
    public static class SkinManager
    {
        // Skinned form borders are a look only; Windows Forms draws its own borders.
        public static void EnableFormSkinsIfNotVista() { }
    }
}
