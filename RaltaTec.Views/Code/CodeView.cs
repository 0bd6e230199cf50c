/*
 * CodeView shows source files in an ICSharpCode TextEditorControl and maps the host Viewer's
 * commands (undo/redo, save, print, clipboard and zoom) onto that editor. The constructor routes
 * the undo stack, document-commit and selection events into OnUndoRedoStateChanged, so the host
 * can re-read CanUndo and CanRedo after each of them. The license decides how much is shown and
 * whether it can be edited: any license other than Full makes the editor read-only, and a Demo
 * license makes Open load only partial text. The font size read at construction is the base that
 * ZoomReset returns to.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Data;
using System.Windows.Forms;
using ICSharpCode.TextEditor.Document;
using System.Text;
using System.IO;
using RaltaTec.Common;
using RaltaTec.Licensing;
using ICSharpCode.TextEditor;
using RaltaTec.Views.Code.Sql;

namespace RaltaTec.Views.Code {
	/// <summary>
	/// Each entry is an extension and a description separated by a pipe; PATCH and DIFF give only
	/// the extension.
	/// </summary>
	[SupportedExtensions("VB|Visual Basic Code",
						  "C|C Code",
						  "CS|C# Code",
						  "JAVA|Java Code",
						  "JS|JavaScript Code",
						  "JSP|JavaServer Pages Code",
						  "PHP|PHP Code",
						  "PL|Perl Code",
						  "SQL|SQL Code",
						  "CSS|Cascaded Style Sheet",
						  "ASP|Active Server Pages Code",
						  "ASPX|ASP.NET Code",
						  "ASHX|ASP.NET Web Handler File ",
						  "CGI|Common Gateway Interface Script",
						  "DO|Java Servlet",
						  "ASAX|ASP.NET Server Application File",
						  "ASMX|ASP.NET Web Service File",
						  "ATG|Coco/R File",
						  "BOO|Boo Code",
						  "CPP|C++ Source Code File",
						  "TEX|LaTeX Source Document",
						  "HPP|C++ Header File",
						  "H|C/C++ Header File",
						  "CC|C++ Source Code File",
						  "PYM|PYM Macro Preprocessor File",
						  "PATCH",
						  "DIFF",
						  "PY|Python Code",
						  "BAT|Windows Batch File")]

	[ExtensionsGroupName("Code files")]
	[ToolboxItem(false)]
	public class CodeView : Viewer {
		/// <summary>
		/// Captured once in the constructor, after InitializeComponent has set the editor's font,
		/// and read only by ZoomReset.
		/// </summary>
		private float originalFontSize;
		private System.ComponentModel.Container components = null;

		internal System.Windows.Forms.PrintPreviewDialog PrintPreviewDialog1;
		internal System.Windows.Forms.PrintDialog PrintDialog1;
		public ICSharpCode.TextEditor.TextEditorControl textEditorControl1;
		private System.Windows.Forms.SaveFileDialog saveFileDialog1;

		public CodeView() {

			InitializeComponent();

			// InitializeComponent must run before these subscriptions, because they attach to the
			// document of the editor it creates.
			textEditorControl1.Document.UndoStack.ActionUndone += new EventHandler(OnActionUndone);
			textEditorControl1.Document.UndoStack.ActionRedone += new EventHandler(OnActionRedone);
			textEditorControl1.Document.UpdateCommited += new EventHandler(OnUpdateCommited);
			textEditorControl1.ActiveTextAreaControl.SelectionManager.SelectionChanged += new EventHandler(OnSelectionChanged);

			// This test is for anything other than Full, whereas Open checks for Demo exactly, so
			// a non-Full, non-Demo license gives full text but no editing.
			if (RaltaTec.Licensing.LicenseManager.CurrentLicense != LicenseType.Full) {
				textEditorControl1.IsReadOnly = true;
			}

			originalFontSize = textEditorControl1.Font.Size;

			if (true) {
				// Registers the application's syntax mode provider with the process-wide
				// HighlightingManager.Manager instance.
				HighlightingManager.Manager.AddSyntaxModeFileProvider(new AppSyntaxModeProvider());
			}
		}

		private void OnActionUndone(object sender, EventArgs e) {

			OnUndoRedoStateChanged(EventArgs.Empty);
		}

		private void OnActionRedone(object sender, EventArgs e) {

			OnUndoRedoStateChanged(EventArgs.Empty);
		}

		/// <summary>
		/// Selection changes raise the same undo/redo state event, so listeners also refresh
		/// whenever the selection moves.
		/// </summary>
		private void OnSelectionChanged(object sender, EventArgs e) {

			OnUndoRedoStateChanged(EventArgs.Empty);

			
		}

		private void OnUpdateCommited(object sender, EventArgs e) {

			OnUndoRedoStateChanged(EventArgs.Empty);
		}




		/// <summary>
		/// Read live from the document's undo stack on each query rather than cached.
		/// </summary>
		public override bool CanUndo {
			get {
				return textEditorControl1.Document.UndoStack.CanUndo;
			}
		}

		public override bool CanRedo {
			get {
				return textEditorControl1.Document.UndoStack.CanRedo;
			}
		}

		public override void Undo() {
			textEditorControl1.Undo();
		}

		public override void Redo() {
			textEditorControl1.Redo();
		}

		


		public override bool SupportsSave {
			get {
				return true;
			}
		}

		public override bool SupportsSaveAs {
			get {
				return true;
			}
		}

		/// <summary>
		/// Writes back to the editor's FileName, which is the path given to LoadFile in Open or the
		/// last SaveAs target.
		/// </summary>
		public override void Save() {

			textEditorControl1.SaveFile(textEditorControl1.FileName);
		}

		public override void SaveAs() {
			// FileName must have an extension; with none, GetExtension returns an empty string and
			// Substring(1) throws.
			string extension = Path.GetExtension(textEditorControl1.FileName);
			saveFileDialog1.FileName = Path.GetFileNameWithoutExtension(textEditorControl1.FileName);
			// For "main.cs" the filter becomes "CS File|*.cs|Text File|*.txt|All Files|*.*".
			saveFileDialog1.Filter = string.Format("{0} File|*.{1}|Text File|*.txt|All Files|*.*", extension.Substring(1).ToUpper(), extension.Substring(1));
			if (saveFileDialog1.ShowDialog() == DialogResult.OK) {
				textEditorControl1.SaveFile(saveFileDialog1.FileName);
				// The path and FileNameChanged are updated only when the dialog returns OK.
				OpenFilePath = saveFileDialog1.FileName;
				OnFileNameChanged(EventArgs.Empty);
			}
		}

		public override string DemoBarText {
			get {
				return "You are using the DEMO version of RaltaTec - please register now to view all code.";
			}
		}

		public override string NagScreenTitle {
			get {
				return "Register Now To View All Code";
			}
		}

		public override string NagScreenBody {
			get {
				return @"You are using the DEMO version of RaltaTec, which restricts the viewing of files to the first 200 characters of code. Registering your copy of RaltaTec will enable you to view the FULL code, including unrestricted viewing, printing, and saving of over 150+ file types (file extensions).";
			}
		}

		public override void Open(string filePath) {

			base.Open(filePath);

			string highlighting = String.Empty;

			// The lowercase comparison makes ".JSP" match too, and these files get the Java
			// highlighting mode.
			if (Path.GetExtension(filePath).ToLower() == ".jsp") highlighting = "Java";

			// Paired with EndUpdate after loading, so the editor repaints once for the whole load.
			textEditorControl1.BeginUpdate();

			if (RaltaTec.Licensing.LicenseManager.CurrentLicense == LicenseType.Demo) {
				// The partial text is re-encoded as UTF-8 in memory, but filePath is still passed
				// so extension-based highlighting and the file name apply.
				string text = RaltaTec.Common.DemoLengthTextRetriever.GetPartialText(filePath);

				using (MemoryStream textStream = new MemoryStream(System.Text.Encoding.UTF8.GetBytes(text))) {

					if (!string.IsNullOrEmpty(highlighting)) {
						textEditorControl1.SetHighlighting(highlighting);
						// Passing false for automatic highlighting keeps the Java mode set just
						// above from being replaced by detection from the extension.
						textEditorControl1.LoadFile(filePath, textStream, false, true);
					} else textEditorControl1.LoadFile(filePath, textStream, true, true);
				}
			} else {

				if (!string.IsNullOrEmpty(highlighting)) {
					textEditorControl1.SetHighlighting(highlighting);
					textEditorControl1.LoadFile(filePath, false, true);
				} else textEditorControl1.LoadFile(filePath, true, true);
			}
			textEditorControl1.EndUpdate();

		}


		public override void Print() {
			base.Print();

			// Mono's print and preview dialogs leave their print controllers on the shared document,
			// so each command starts from a plain one.
			textEditorControl1.PrintDocument.PrintController = new System.Drawing.Printing.StandardPrintController();
			PrintDialog1.Document = textEditorControl1.PrintDocument;
			// The print job runs only when the dialog returns OK.
			if (PrintDialog1.ShowDialog() == DialogResult.OK) {
				textEditorControl1.PrintDocument.Print();
			}

		}

		public override void QuickPrint() {
			base.QuickPrint();


			textEditorControl1.PrintDocument.PrintController = new System.Drawing.Printing.StandardPrintController();
			// Prints straight away with the PrintDocument's current settings, with no dialog.
			textEditorControl1.PrintDocument.Print();

		}
		public override void Find() {
			base.Find();
		}

		
		public override void Copy() {
			base.Copy();

			// An empty or missing selection leaves the clipboard unchanged.
			if (!String.IsNullOrEmpty(textEditorControl1.ActiveTextAreaControl.TextArea.SelectionManager.SelectedText)) {
				Clipboard.SetText(textEditorControl1.ActiveTextAreaControl.TextArea.SelectionManager.SelectedText);
			}

		}
		public override void Paste() {
			base.Paste();

			// Pasting goes through the text area's own clipboard handler, which is called directly
			// with null sender and arguments.
			textEditorControl1.ActiveTextAreaControl.TextArea.ClipboardHandler.Paste(null, null);


		}

		public override void ZoomIn() {
			base.ZoomIn();
			// Grows by one point per call with no upper bound; the Font(name, size) constructor
			// used here gives a regular style.
			textEditorControl1.Font = new Font(textEditorControl1.Font.Name, textEditorControl1.Font.Size + 1);
		}

		public override void ZoomOut() {
			base.ZoomOut();
			// Shrinks by one point only while the size is above 1, so from 2 it goes to 1 and
			// later calls do nothing.
			if (textEditorControl1.Font.Size > 1) {
				textEditorControl1.Font = new Font(textEditorControl1.Font.Name, textEditorControl1.Font.Size - 1);
			}
		}

		public override void ZoomReset() {
			base.ZoomReset();
			// Restores the size captured in the constructor but keeps whatever font name is
			// current.
			textEditorControl1.Font = new Font(textEditorControl1.Font.Name, originalFontSize);
		}




		public override bool SupportsCopy {
			get {
				return true;
			}
		}

		public override bool SupportsPaste {
			get {
				return true;
			}
		}

		public override bool SupportsQuickPrint {
			get {
				return true;
			}
		}

		public override bool SupportsPrint {
			get {
				return true;
			}
		}

		public override bool SupportsPrintPreview {
			get {
				return true;
			}
		}

		public override bool SupportsZoom {
			get {
				return true;
			}
		}

		public override void PrintPreview() {
			base.PrintPreview();

			textEditorControl1.PrintDocument.PrintController = new System.Drawing.Printing.StandardPrintController();
			// The document is attached to the preview dialog again on every call, after its
			// controller has been reset.
			PrintPreviewDialog1.Document = textEditorControl1.PrintDocument;
			PrintPreviewDialog1.ShowDialog();
		}

		#region " Windows Form Designer generated code "

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing ) {
			// Managed components are released only on an explicit Dispose, not during
			// finalization.
			if( disposing ) {
				if (components != null) {
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		/// <summary>
		/// This method is required for Windows Forms designer support.
		/// Do not change the method contents inside the source code editor. The Forms designer might
		/// not be able to load this method if it was changed manually.
		/// </summary>
		private void InitializeComponent() {
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(CodeView));
			this.PrintPreviewDialog1 = new System.Windows.Forms.PrintPreviewDialog();
			this.PrintDialog1 = new System.Windows.Forms.PrintDialog();
			this.textEditorControl1 = new ICSharpCode.TextEditor.TextEditorControl();
			this.saveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
			this.SuspendLayout();
			// 
			// PrintPreviewDialog1
			// 
			this.PrintPreviewDialog1.AutoScrollMargin = new System.Drawing.Size(0, 0);
			this.PrintPreviewDialog1.AutoScrollMinSize = new System.Drawing.Size(0, 0);
			this.PrintPreviewDialog1.ClientSize = new System.Drawing.Size(400, 300);
			this.PrintPreviewDialog1.Enabled = true;
			this.PrintPreviewDialog1.Icon = ((System.Drawing.Icon)(resources.GetObject("PrintPreviewDialog1.Icon")));
			this.PrintPreviewDialog1.Name = "PrintPreviewDialog1";
			this.PrintPreviewDialog1.Visible = false;
			// 
			// PrintDialog1
			// 
			this.PrintDialog1.UseEXDialog = true;
			// 
			// textEditorControl1
			// 
			this.textEditorControl1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.textEditorControl1.IsReadOnly = false;
			this.textEditorControl1.Location = new System.Drawing.Point(0, 0);
			this.textEditorControl1.Name = "textEditorControl1";
			this.textEditorControl1.ShowVRuler = false;
			this.textEditorControl1.Size = new System.Drawing.Size(958, 627);
			this.textEditorControl1.TabIndex = 0;
			// 
			// CodeView
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.Controls.Add(this.textEditorControl1);
			this.Name = "CodeView";
			this.ResumeLayout(false);

		}
		#endregion


	}
}
