// Stand-in for DevExpress XtraInputBox: a dialog that asks for one line of text, on Windows Forms.
using System.Drawing;
using System.Windows.Forms;
using Strings = DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors
{
    public static class XtraInputBox
    {
        // The text entered, or null when the dialog is cancelled.
        public static string Show(string prompt, string title, string defaultResponse)
        {
            using (var form = new Form { Text = title ?? "", FormBorderStyle = FormBorderStyle.FixedDialog, MinimizeBox = false, MaximizeBox = false, ShowInTaskbar = false, StartPosition = FormStartPosition.CenterParent, ClientSize = new Size(360, 100) })
            {
                var text = new TextBox { Name = "textBox", Text = defaultResponse ?? "", Bounds = new Rectangle(12, 34, 336, 20) };
                var ok = new Button { Text = Strings.Localizer.Active.GetLocalizedString(Strings.StringId.XtraMessageBoxOkButtonText), DialogResult = DialogResult.OK, Bounds = new Rectangle(192, 66, 75, 25) };
                var cancel = new Button { Text = Strings.Localizer.Active.GetLocalizedString(Strings.StringId.XtraMessageBoxCancelButtonText), DialogResult = DialogResult.Cancel, Bounds = new Rectangle(273, 66, 75, 25) };
                form.Controls.AddRange(new Control[] { new Label { Text = prompt ?? "", AutoSize = true, Location = new Point(12, 12) }, text, ok, cancel });
                form.AcceptButton = ok;
                form.CancelButton = cancel;
                form.ActiveControl = text;
                return form.ShowDialog() == DialogResult.OK ? text.Text : null;
            }
        }
    }
}
