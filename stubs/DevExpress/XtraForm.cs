// Stand-in for DevExpress XtraForm, XtraUserControl, XtraMessageBox, SkinManager and the editors' Localizer, on Windows Forms.
using System;
using System.Drawing;
using System.Windows.Forms;
using Strings = DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors
{
    public class XtraForm : Form { }

    public class XtraUserControl : UserControl { }

    // A message box whose button captions come from Localizer.Active.
    public static class XtraMessageBox
    {
        public static DialogResult Show(string text) => Show(null, text, "", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(string text, string caption) => Show(null, text, caption, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) => Show(null, text, caption, buttons, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => Show(null, text, caption, buttons, icon, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) => Show(null, text, caption, buttons, icon, defaultButton);
        public static DialogResult Show(IWin32Window owner, string text) => Show(owner, text, "", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(IWin32Window owner, string text, string caption) => Show(owner, text, caption, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons) => Show(owner, text, caption, buttons, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => Show(owner, text, caption, buttons, icon, MessageBoxDefaultButton.Button1);

        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton)
        {
            using (var form = new MessageForm(text, caption, buttons, icon, defaultButton))
                return owner != null ? form.ShowDialog(owner) : form.ShowDialog();
        }

        class MessageForm : Form
        {
            public MessageForm(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton)
            {
                Text = caption ?? "";
                FormBorderStyle = FormBorderStyle.FixedDialog;
                MinimizeBox = MaximizeBox = false;
                ShowInTaskbar = false;
                StartPosition = FormStartPosition.CenterParent;
                AutoSize = true;
                AutoSizeMode = AutoSizeMode.GrowAndShrink;
                Padding = new Padding(12);

                var layout = new TableLayoutPanel { AutoSize = true, ColumnCount = 2, RowCount = 2, Dock = DockStyle.Fill };
                Icon iconImage = IconOf(icon);
                if (iconImage != null)
                    layout.Controls.Add(new PictureBox { Image = iconImage.ToBitmap(), SizeMode = PictureBoxSizeMode.AutoSize, Margin = new Padding(0, 0, 12, 0) }, 0, 0);
                layout.Controls.Add(new Label { Text = text ?? "", AutoSize = true, MaximumSize = new Size(520, 0), Margin = new Padding(0, 4, 0, 16) }, 1, 0);

                var row = new FlowLayoutPanel { AutoSize = true, FlowDirection = FlowDirection.RightToLeft, Dock = DockStyle.Fill, WrapContents = false };
                var results = ResultsOf(buttons);
                Button defaultControl = null;
                for (int i = results.Length - 1; i >= 0; i--)
                {
                    var button = new Button { Text = CaptionOf(results[i]), DialogResult = results[i], AutoSize = true, MinimumSize = new Size(75, 23) };
                    row.Controls.Add(button);
                    if (i == Math.Min((int)defaultButton / 0x100, results.Length - 1)) defaultControl = button;
                    if (results[i] == DialogResult.Cancel || results.Length == 1) CancelButton = button;
                }
                layout.Controls.Add(row, 0, 1);
                layout.SetColumnSpan(row, 2);
                Controls.Add(layout);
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

        public virtual string Language => "English";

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
        public static void EnableFormSkins() { }
    }
}
