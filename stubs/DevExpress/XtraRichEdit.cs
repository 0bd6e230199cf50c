// Stand-in for DevExpress XtraRichEdit: a rich text editor built on the Windows Forms RichTextBox.
using System;
using System.Collections;
using System.IO;
using System.Reflection;
using System.Windows.Forms;

namespace DevExpress.XtraRichEdit
{
    public enum RichEditViewType { Simple, Draft, PrintLayout }
    public enum DocumentFormat { Undefined, PlainText, Rtf, Html, OpenXml, Mht, WordML, OpenDocument, Doc }

    public class RichEditControl : RichTextBox
    {
        int updateCount;
        string pendingRtf;

        // Mono's text layout notes in a shared table which fonts kern, and adds a font twice when
        // a line's first run changes while the line is laid out again (rich text that wraps), which
        // throws. The table is swapped for one where adding a known font is no error.
        static RichEditControl()
        {
            var field = typeof(TextBoxBase).Assembly.GetType("System.Windows.Forms.Line")?.GetField("kerning_fonts", BindingFlags.NonPublic | BindingFlags.Static);
            var table = field?.GetValue(null) as Hashtable;
            if (table != null && !(table is KnownFontTable)) field.SetValue(null, new KnownFontTable(table));
        }

        sealed class KnownFontTable : Hashtable
        {
            public KnownFontTable(IDictionary entries) : base(entries) { }
            public override void Add(object key, object value) { this[key] = value; }
        }

        public RichEditControl()
        {
            DetectUrls = false;
        }

        public RichEditViewType ActiveViewType { get; set; } = RichEditViewType.PrintLayout;

        public string RtfText
        {
            get { return Rtf; }
            set { SetRtf(value); }
        }

        // Mono drops the formatting of rich text set before the window exists, so it is set again
        // once the window is made.
        void SetRtf(string rtf)
        {
            Rtf = rtf;
            pendingRtf = IsHandleCreated ? null : rtf;
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (pendingRtf != null) Rtf = pendingRtf;
            pendingRtf = null;
        }

        // Loads a file; the format follows its extension (.rtf is rich text, anything else plain text).
        public void LoadDocument(string fileName)
        {
            LoadDocument(fileName, string.Equals(Path.GetExtension(fileName), ".rtf", StringComparison.OrdinalIgnoreCase) ? DocumentFormat.Rtf : DocumentFormat.PlainText);
        }

        public void LoadDocument(string fileName, DocumentFormat format)
        {
            using (var stream = File.OpenRead(fileName)) LoadDocument(stream, format);
        }

        public void LoadDocument(Stream stream, DocumentFormat format)
        {
            if (format == DocumentFormat.Rtf)
                using (var reader = new StreamReader(stream, System.Text.Encoding.GetEncoding(28591))) SetRtf(reader.ReadToEnd());
            else
            {
                pendingRtf = null;
                using (var reader = new StreamReader(stream, true)) Text = reader.ReadToEnd();
            }
        }

        public void SaveDocument(string fileName, DocumentFormat format)
        {
            SaveFile(fileName, format == DocumentFormat.Rtf ? RichTextBoxStreamType.RichText : RichTextBoxStreamType.PlainText);
        }

        // Changes between BeginUpdate and EndUpdate are laid out and drawn once, at EndUpdate.
        public void BeginUpdate()
        {
            if (updateCount++ == 0) SuspendLayout();
        }

        public void EndUpdate()
        {
            if (updateCount > 0 && --updateCount == 0)
            {
                ResumeLayout();
                Invalidate();
            }
        }
    }
}
