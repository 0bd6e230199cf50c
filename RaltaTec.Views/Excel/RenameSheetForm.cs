using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using RaltaTec.Localization;

namespace RaltaTec.Views.Excel
{
    /// <summary>
    /// Asks for the new name of the active sheet; the caller reads textEdit1 after OK.
    /// </summary>
    public class RenameSheetForm : XtraForm
    {
        public TextEdit textEdit1;

        public RenameSheetForm()
        {
            Text = Translator.MainInstance.TranslateString("Rename Active Sheet");
            FormBorderStyle = FormBorderStyle.FixedDialog;
            MinimizeBox = MaximizeBox = false;
            ShowInTaskbar = false;
            StartPosition = FormStartPosition.CenterParent;
            ClientSize = new Size(300, 80);
            textEdit1 = new TextEdit { Location = new Point(12, 12), Size = new Size(276, 22) };
            SimpleButton okButton = new SimpleButton { Text = Translator.MainInstance.TranslateString("OK"), DialogResult = DialogResult.OK, Location = new Point(132, 46) };
            SimpleButton cancelButton = new SimpleButton { Text = Translator.MainInstance.TranslateString("Cancel"), DialogResult = DialogResult.Cancel, Location = new Point(213, 46) };
            Controls.Add(textEdit1);
            Controls.Add(okButton);
            Controls.Add(cancelButton);
            AcceptButton = okButton;
            CancelButton = cancelButton;
        }
    }
}
