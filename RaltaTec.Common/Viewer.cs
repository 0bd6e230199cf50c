using System;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.Utils;

namespace RaltaTec.Common {
	/// <summary>
	/// Base of every viewer. The main window finds the subclasses by their attributes, opens a file
	/// through Open and asks the Supports* properties which commands to offer; the commands do
	/// nothing here and each viewer overrides those it supports.
	/// </summary>
	[ToolboxItem(false)]
	public class Viewer : UserControl {

		public Viewer() {
			Appearance = new AppearanceObject();
			Appearance.Changed += OnAppearanceChanged;
		}

		/// <summary>
		/// Look of the viewer's own surface; a back colour set here paints the control.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public AppearanceObject Appearance { get; private set; }

		private void OnAppearanceChanged(object sender, EventArgs e) {
			if (Appearance.Options.UseBackColor) {
				BackColor = Appearance.BackColor;
			}
		}

		/// <summary>
		/// The file the viewer shows; Open sets it, and Save As moves it to the new file.
		/// </summary>
		public string OpenFilePath { get; set; }

		public event EventHandler UndoRedoStateChanged;

		public event EventHandler FileNameChanged;

		protected virtual void OnUndoRedoStateChanged(EventArgs e) {
			UndoRedoStateChanged?.Invoke(this, e);
		}

		protected virtual void OnFileNameChanged(EventArgs e) {
			FileNameChanged?.Invoke(this, e);
		}

		public virtual void Open(string filePath) {
			OpenFilePath = filePath;
		}

		public virtual void Close() { }

		public virtual void Save() { }

		public virtual void SaveAs() { }

		public virtual void Print() { }

		public virtual void QuickPrint() { }

		public virtual void PrintPreview() { }

		public virtual void Copy() { }

		public virtual void Paste() { }

		public virtual void Find() { }

		public virtual void FindNext() { }

		public virtual void ZoomIn() { }

		public virtual void ZoomOut() { }

		public virtual void ZoomReset() { }

		public virtual void FirstPage() { }

		public virtual void PreviousPage() { }

		public virtual void NextPage() { }

		public virtual void LastPage() { }

		public virtual void Undo() { }

		public virtual void Redo() { }

		public virtual void UploadToFacebook() { }

		public virtual bool SupportsSave {
			get { return false; }
		}

		public virtual bool SupportsSaveAs {
			get { return false; }
		}

		public virtual bool SupportsPrint {
			get { return false; }
		}

		public virtual bool SupportsQuickPrint {
			get { return false; }
		}

		public virtual bool SupportsPrintPreview {
			get { return false; }
		}

		public virtual bool SupportsCopy {
			get { return false; }
		}

		public virtual bool SupportsPaste {
			get { return false; }
		}

		public virtual bool SupportsFind {
			get { return false; }
		}

		public virtual bool SupportsZoom {
			get { return false; }
		}

		public virtual bool SupportsPaging {
			get { return false; }
		}

		public virtual bool SupportsFacebook {
			get { return false; }
		}

		public virtual bool CanUndo {
			get { return false; }
		}

		public virtual bool CanRedo {
			get { return false; }
		}

		/// <summary>
		/// Whether the main window shows the nag screen on a timer while this viewer is open in demo
		/// mode; a viewer that gives no nag screen title has nothing to show there.
		/// </summary>
		public virtual bool ShowTimedNagScreen {
			get { return !string.IsNullOrEmpty(NagScreenTitle); }
		}

		/// <summary>Text of the demo bar shown above the viewer in demo mode.</summary>
		public virtual string DemoBarText {
			get { return string.Empty; }
		}

		public virtual string NagScreenTitle {
			get { return string.Empty; }
		}

		public virtual string NagScreenBody {
			get { return string.Empty; }
		}
	}
}
