// Stand-in for ICSharpCode.TextEditor.TextEditorControl: a text editor on a Windows Forms text box,
// with undo stack, selection, clipboard paste, loading with encoding detection, saving and printing.
using System;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Text;
using System.Windows.Forms;
using ICSharpCode.TextEditor.Document;

namespace ICSharpCode.TextEditor
{
	public class TextEditorControl : UserControl
	{
		readonly TextBox surface;
		int updateLevel;
		bool surfaceOutOfDate;
		bool showingDocument;
		Encoding encoding = new UTF8Encoding(false);
		string[] printLines;
		int nextPrintLine;

		public TextEditorControl()
		{
			surface = new TextBox {
				Multiline = true,
				AcceptsTab = true,
				AcceptsReturn = true,
				WordWrap = false,
				ScrollBars = ScrollBars.Both,
				HideSelection = false,
				MaxLength = 0,
				BackColor = SystemColors.Window,
				Font = new Font(FontFamily.GenericMonospace, 10f),
				Dock = DockStyle.Fill
			};
			Controls.Add(surface);

			Document = new DefaultDocument();
			ActiveTextAreaControl = new TextAreaControl(this, surface);

			surface.TextChanged += delegate {
				if (!showingDocument) Document.Record(surface.Text);
			};
			Document.TextReplaced += delegate { ShowDocument(); };

			PrintDocument = new PrintDocument();
			PrintDocument.BeginPrint += OnBeginPrint;
			PrintDocument.PrintPage += OnPrintPage;
		}

		public DefaultDocument Document { get; }

		public TextAreaControl ActiveTextAreaControl { get; }

		public PrintDocument PrintDocument { get; }

		public string FileName { get; set; }

		public bool ShowVRuler { get; set; }

		public bool IsReadOnly {
			get { return surface.ReadOnly; }
			set {
				surface.ReadOnly = value;
				// A read-only text box would turn grey; the editor keeps its colour.
				surface.BackColor = SystemColors.Window;
			}
		}

		// The font belongs to the editing surface alone: a font change on the control itself would
		// make Windows Forms scale the control. Mono's text box takes a one-line height with a new
		// font, so the layout fills the control again.
		public override Font Font {
			get { return surface.Font; }
			set {
				surface.Font = value;
				PerformLayout();
			}
		}

		/// <summary>Until the matching EndUpdate, changes of the document reach the screen only once.</summary>
		public void BeginUpdate()
		{
			updateLevel++;
		}

		public void EndUpdate()
		{
			if (updateLevel > 0) updateLevel--;
			if (updateLevel == 0 && surfaceOutOfDate) ShowDocument();
		}

		public void Undo()
		{
			Document.UndoStack.Undo();
		}

		public void Redo()
		{
			Document.UndoStack.Redo();
		}

		/// <summary>Sets the highlighting mode by name; an unknown name gives the default mode.</summary>
		public void SetHighlighting(string name)
		{
			Document.HighlightingStrategy = HighlightingManager.Manager.FindHighlighter(name) ?? HighlightingManager.Manager.DefaultHighlighting;
		}

		public void LoadFile(string fileName, bool autoLoadHighlighting, bool autodetectEncoding)
		{
			using (FileStream stream = File.OpenRead(fileName)) {
				LoadFile(fileName, stream, autoLoadHighlighting, autodetectEncoding);
			}
		}

		/// <summary>
		/// Reads the text from the stream; fileName names the document and, with
		/// autoLoadHighlighting, picks the highlighting mode by its extension.
		/// </summary>
		public void LoadFile(string fileName, Stream stream, bool autoLoadHighlighting, bool autodetectEncoding)
		{
			MemoryStream bytes = new MemoryStream();
			stream.CopyTo(bytes);
			string text = Decode(bytes.ToArray(), autodetectEncoding, out encoding);

			FileName = fileName;
			if (autoLoadHighlighting) {
				Document.HighlightingStrategy = HighlightingManager.Manager.FindHighlighterForFile(fileName);
			}
			Document.TextContent = text;
		}

		/// <summary>Writes the text in the encoding it was loaded with; the document takes the new name.</summary>
		public void SaveFile(string fileName)
		{
			File.WriteAllText(fileName, Document.TextContent, encoding);
			FileName = fileName;
		}

		/// <summary>
		/// A byte order mark names the encoding; without one the text is UTF-8 when it decodes as
		/// such, else it is in the ANSI code page of the current culture.
		/// </summary>
		static string Decode(byte[] bytes, bool autodetectEncoding, out Encoding encoding)
		{
			encoding = new UTF8Encoding(false);
			int bomLength = 0;
			if (autodetectEncoding) {
				if (StartsWith(bytes, 0xEF, 0xBB, 0xBF)) {
					encoding = new UTF8Encoding(true);
					bomLength = 3;
				} else if (StartsWith(bytes, 0xFF, 0xFE, 0x00, 0x00)) {
					encoding = new UTF32Encoding(false, true);
					bomLength = 4;
				} else if (StartsWith(bytes, 0xFF, 0xFE)) {
					encoding = new UnicodeEncoding(false, true);
					bomLength = 2;
				} else if (StartsWith(bytes, 0xFE, 0xFF)) {
					encoding = new UnicodeEncoding(true, true);
					bomLength = 2;
				} else {
					try {
						return new UTF8Encoding(false, true).GetString(bytes);
					} catch (DecoderFallbackException) {
						encoding = Encoding.GetEncoding(CultureInfo.CurrentCulture.TextInfo.ANSICodePage);
					}
				}
			}
			return encoding.GetString(bytes, bomLength, bytes.Length - bomLength);
		}

		static bool StartsWith(byte[] bytes, params byte[] mark)
		{
			if (bytes.Length < mark.Length) return false;
			for (int i = 0; i < mark.Length; i++) {
				if (bytes[i] != mark[i]) return false;
			}
			return true;
		}

		void ShowDocument()
		{
			if (updateLevel > 0) {
				surfaceOutOfDate = true;
				return;
			}
			surfaceOutOfDate = false;
			showingDocument = true;
			try {
				surface.Text = Document.TextContent;
				surface.SelectionStart = Math.Min(Document.LastEditOffset, surface.TextLength);
				surface.SelectionLength = 0;
			} finally {
				showingDocument = false;
			}
			ActiveTextAreaControl.SelectionManager.CheckSelection();
		}

		void OnBeginPrint(object sender, PrintEventArgs e)
		{
			PrintDocument.DocumentName = FileName != null ? Path.GetFileName(FileName) : string.Empty;
			printLines = Document.TextContent.Replace("\r\n", "\n").Split('\n');
			nextPrintLine = 0;
		}

		/// <summary>Prints the lines that fit on this page, long lines wrapped at the margin.</summary>
		void OnPrintPage(object sender, PrintPageEventArgs e)
		{
			// Mono draws text on a printer's page 100/72 too far out in hundredths of an inch, so the printer's page is drawn in points.
			float unit = PrintDocument.PrintController.IsPreview ? 1f : 0.72f;
			if (unit < 1f) e.Graphics.PageUnit = GraphicsUnit.Point;
			RectangleF margins = new RectangleF(e.MarginBounds.X * unit, e.MarginBounds.Y * unit, e.MarginBounds.Width * unit, e.MarginBounds.Height * unit);
			float y = margins.Top;
			using (StringFormat format = new StringFormat(StringFormat.GenericTypographic)) {
				format.SetTabStops(0f, new[] { e.Graphics.MeasureString("    ", Font, (int)margins.Width, format).Width });
				while (nextPrintLine < printLines.Length) {
					string line = printLines[nextPrintLine].Length == 0 ? " " : printLines[nextPrintLine];
					float height = e.Graphics.MeasureString(line, Font, (int)margins.Width, format).Height;
					// A line taller than a whole page still goes on a page of its own.
					if (y + height > margins.Bottom && y > margins.Top) break;
					e.Graphics.DrawString(line, Font, Brushes.Black, new RectangleF(margins.Left, y, margins.Width, height), format);
					y += height;
					nextPrintLine++;
				}
			}
			e.HasMorePages = nextPrintLine < printLines.Length;
		}
	}

	public class TextAreaControl
	{
		internal TextAreaControl(TextEditorControl editor, TextBox surface)
		{
			SelectionManager = new SelectionManager(surface);
			TextArea = new TextArea(editor, surface, SelectionManager);
		}

		public SelectionManager SelectionManager { get; }

		public TextArea TextArea { get; }
	}

	public class TextArea
	{
		internal TextArea(TextEditorControl editor, TextBox surface, SelectionManager selectionManager)
		{
			SelectionManager = selectionManager;
			ClipboardHandler = new TextAreaClipboardHandler(editor, surface);
		}

		public SelectionManager SelectionManager { get; }

		public TextAreaClipboardHandler ClipboardHandler { get; }
	}

	public class TextAreaClipboardHandler
	{
		readonly TextEditorControl editor;
		readonly TextBox surface;

		internal TextAreaClipboardHandler(TextEditorControl editor, TextBox surface)
		{
			this.editor = editor;
			this.surface = surface;
		}

		/// <summary>Replaces the selection with the clipboard's text, unless the editor is read-only.</summary>
		public void Paste(object sender, EventArgs e)
		{
			if (editor.IsReadOnly || !Clipboard.ContainsText()) return;
			surface.SelectedText = Clipboard.GetText();
		}
	}
}

namespace ICSharpCode.TextEditor.Document
{
	public class SelectionManager
	{
		readonly TextBox surface;
		int start, length;

		internal SelectionManager(TextBox surface)
		{
			this.surface = surface;
			surface.KeyUp += delegate { CheckSelection(); };
			surface.MouseUp += delegate { CheckSelection(); };
			surface.MouseMove += (sender, e) => { if (e.Button == MouseButtons.Left) CheckSelection(); };
			surface.TextChanged += delegate { CheckSelection(); };
		}

		public event EventHandler SelectionChanged;

		public string SelectedText {
			get { return surface.SelectedText; }
		}

		/// <summary>Raises SelectionChanged when the selected range differs from the one last seen.</summary>
		internal void CheckSelection()
		{
			if (surface.SelectionStart == start && surface.SelectionLength == length) return;
			start = surface.SelectionStart;
			length = surface.SelectionLength;
			SelectionChanged?.Invoke(this, EventArgs.Empty);
		}
	}
}
