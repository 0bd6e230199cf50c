/*
 * Shows the RTF body of an Outlook message file in the inherited rich edit control. Open reads the
 * file through the OutlookStorage Message class, copies its RTF body into the control and turns
 * off the editing toolbar, and both save properties report no support.
 */
using RaltaTec.Common;
using RaltaTec.Views.Document;
using System.ComponentModel;
using System.Windows.Forms;

namespace RaltaTec.Views.Message
{
    [ToolboxItem(false)]
    [SupportedExtensions(new string[] { "MSG|Microsoft Outlook Message" })]
    [ExtensionsGroupName("E-mail")]
    public class MessageView : DocumentView
    {
        private IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            components = new Container();
        }

        public MessageView()
        {
            InitializeComponent();
        }

        public override void Open(string filePath)
        {
            // Set before the file is opened, so the path is already stored even if opening or
            // parsing throws.
            OpenFilePath = filePath;
            System.IO.Stream stream = System.IO.File.Open(filePath, System.IO.FileMode.Open, System.IO.FileAccess.Read);
            iwantedue.OutlookStorage.Message msg;
            // The stream closes once the Message is built, before its body is read.
            using (stream)
                msg = new iwantedue.OutlookStorage.Message(stream);
            richEditControl1.RtfText = msg.BodyRTF;
            DisableEditingToolbar();
            msg.Dispose();
        }

        public override bool SupportsSave
        {
            get { return false; }
        }

        public override bool SupportsSaveAs
        {
            get { return false; }
        }
    }
}
