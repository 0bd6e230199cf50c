// Stand-in for DevExpress XtraRichEdit: a rich text editor built on the Windows Forms RichTextBox.
using System;
using System.Collections;
using System.Drawing;
using System.Drawing.Printing;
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

        // Loads a file; the format follows its extension (.rtf is rich text, .htm and .html HTML,
        // anything else plain text).
        public void LoadDocument(string fileName)
        {
            string extension = Path.GetExtension(fileName).ToLowerInvariant();
            LoadDocument(fileName, extension == ".rtf" ? DocumentFormat.Rtf : extension == ".htm" || extension == ".html" ? DocumentFormat.Html : DocumentFormat.PlainText);
        }

        public void LoadDocument(string fileName, DocumentFormat format)
        {
            using (var stream = File.OpenRead(fileName)) LoadDocument(stream, format);
        }

        public void LoadDocument(Stream stream, DocumentFormat format)
        {
            if (format == DocumentFormat.Rtf)
                using (var reader = new StreamReader(stream, System.Text.Encoding.GetEncoding(28591))) SetRtf(reader.ReadToEnd());
            else if (format == DocumentFormat.Html)
                using (var reader = new StreamReader(stream, true)) SetRtf(HtmlToRtf.Convert(reader.ReadToEnd()));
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

        // Prints the text with the control's font, page by page, after the print dialog.
        public void ShowPrintDialog()
        {
            using (var document = CreatePrintDocument())
            using (var dialog = new PrintDialog { Document = document, UseEXDialog = true })
                if (dialog.ShowDialog(this) == DialogResult.OK) document.Print();
        }

        public void ShowPrintPreview()
        {
            using (var document = CreatePrintDocument())
            using (var dialog = new PrintPreviewDialog { Document = document })
                dialog.ShowDialog(this);
        }

        PrintDocument CreatePrintDocument()
        {
            var document = new PrintDocument();
            string remaining = null;
            document.BeginPrint += (s, e) => remaining = Text;
            document.PrintPage += (s, e) =>
            {
                // Mono draws text on a printer's page 100/72 too far out in hundredths of an inch, so the printer's page is drawn in points.
                float unit = document.PrintController.IsPreview ? 1f : 0.72f;
                if (unit < 1f) e.Graphics.PageUnit = GraphicsUnit.Point;
                var bounds = new RectangleF(e.MarginBounds.X * unit, e.MarginBounds.Y * unit, e.MarginBounds.Width * unit, e.MarginBounds.Height * unit);
                e.Graphics.MeasureString(remaining, Font, bounds.Size, StringFormat.GenericDefault, out int characters, out int lines);
                e.Graphics.DrawString(remaining.Substring(0, characters), Font, Brushes.Black, bounds, StringFormat.GenericDefault);
                remaining = remaining.Substring(characters);
                e.HasMorePages = characters > 0 && remaining.Length > 0;
            };
            return document;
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
