using System;
using System.ComponentModel;
using System.Globalization;
using System.IO;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraRichEdit;
using RaltaTec.Common;
using RaltaTec.Localization;

namespace RaltaTec.Views.Document {
	/// <summary>
	/// Base of the viewers that show a document as rich text: the file loads into richEditControl1,
	/// with the commands a rich text document offers (Save As, Print, Print Preview, Copy, Find and
	/// zoom).
	/// </summary>
	[ToolboxItem(false)]
	public class DocumentView : Viewer {

		protected RichEditControl richEditControl1;

		private string searchText = string.Empty;

		/// <summary>
		/// Zoom works through the font sizes of the rich text, since the control draws at one scale;
		/// the text at 100% is kept while it is zoomed.
		/// </summary>
		private int zoomPercent = 100;
		private string unzoomedRtf;

		public DocumentView() {
			richEditControl1 = new RichEditControl();
			richEditControl1.Name = "richEditControl1";
			richEditControl1.Dock = DockStyle.Fill;
			Controls.Add(richEditControl1);
		}

		/// <summary>
		/// The document is shown read-only.
		/// </summary>
		public void DisableEditingToolbar() {
			richEditControl1.ReadOnly = true;
		}

		/// <summary>
		/// Loads the file in the format its extension names: rich text, HTML or plain text.
		/// </summary>
		public override void Open(string filePath) {
			base.Open(filePath);
			richEditControl1.LoadDocument(filePath);
		}

		public override void SaveAs() {
			using (SaveFileDialog dialog = new SaveFileDialog()) {
				dialog.FileName = Path.GetFileNameWithoutExtension(OpenFilePath);
				dialog.Filter = "Rich Text File|*.rtf|Text File|*.txt";
				if (dialog.ShowDialog(this) == DialogResult.OK) {
					// The file keeps the document's own font sizes, not the zoomed ones.
					int percent = zoomPercent;
					Zoom(100);
					richEditControl1.SaveDocument(dialog.FileName, dialog.FilterIndex == 1 ? DocumentFormat.Rtf : DocumentFormat.PlainText);
					Zoom(percent);
					OpenFilePath = dialog.FileName;
					OnFileNameChanged(EventArgs.Empty);
				}
			}
		}

		public override void Print() {
			richEditControl1.ShowPrintDialog();
		}

		public override void PrintPreview() {
			richEditControl1.ShowPrintPreview();
		}

		public override void Copy() {
			richEditControl1.Copy();
		}

		/// <summary>
		/// Asks for the text and looks for it from the start of the document.
		/// </summary>
		public override void Find() {
			string text = XtraInputBox.Show(Translator.MainInstance.TranslateString("Find what:"), Translator.MainInstance.TranslateString("Find"), searchText);
			if (!string.IsNullOrEmpty(text)) {
				searchText = text;
				FindFrom(0);
			}
		}

		/// <summary>
		/// Looks for the last text asked for, after the selection.
		/// </summary>
		public override void FindNext() {
			if (searchText.Length == 0) {
				Find();
			} else {
				FindFrom(richEditControl1.SelectionStart + richEditControl1.SelectionLength);
			}
		}

		private void FindFrom(int start) {
			int index = start < richEditControl1.TextLength ? richEditControl1.Find(searchText, start, RichTextBoxFinds.None) : -1;
			if (index < 0) {
				XtraMessageBox.Show(this, string.Format(Translator.MainInstance.TranslateString("\"{0}\" was not found."), searchText), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information);
			} else {
				richEditControl1.Focus();
				richEditControl1.Select(index, searchText.Length);
				richEditControl1.ScrollToCaret();
			}
		}

		public override void ZoomIn() {
			Zoom(zoomPercent + 10);
		}

		public override void ZoomOut() {
			if (zoomPercent > 10) {
				Zoom(zoomPercent - 10);
			}
		}

		public override void ZoomReset() {
			Zoom(100);
		}

		/// <summary>
		/// Shows the text with every font size scaled to the percentage of its own size.
		/// </summary>
		private void Zoom(int percent) {
			if (percent == zoomPercent) {
				return;
			}
			if (zoomPercent == 100) {
				unzoomedRtf = richEditControl1.RtfText;
			}
			zoomPercent = percent;
			richEditControl1.RtfText = percent == 100 ? unzoomedRtf : Regex.Replace(unzoomedRtf, @"\\fs(\d+)",
				match => @"\fs" + Math.Max(1, int.Parse(match.Groups[1].Value, CultureInfo.InvariantCulture) * percent / 100).ToString(CultureInfo.InvariantCulture));
		}

		public override bool SupportsSaveAs {
			get { return true; }
		}

		public override bool SupportsPrint {
			get { return true; }
		}

		public override bool SupportsPrintPreview {
			get { return true; }
		}

		public override bool SupportsCopy {
			get { return true; }
		}

		public override bool SupportsFind {
			get { return true; }
		}

		public override bool SupportsZoom {
			get { return true; }
		}
	}
}
