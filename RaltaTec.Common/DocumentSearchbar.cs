using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using RaltaTec.Localization;

namespace RaltaTec.Common {
	/// <summary>
	/// Search bar of a document viewer: a text box and a button. The button and Enter in the text
	/// box ask the viewer to find the next hit of the text.
	/// </summary>
	[ToolboxItem(false)]
	public class DocumentSearchbar : UserControl {

		public delegate void SearchRequestedEventHandler(object sender, EventArgs e);

		private const int ExpandedHeight = 30;
		private TextBox searchTextBox;
		private Button findButton;
		private bool collapsed;

		public DocumentSearchbar() {
			searchTextBox = new TextBox();
			findButton = new Button();
			SuspendLayout();
			searchTextBox.Location = new Point(6, 5);
			searchTextBox.Size = new Size(240, 20);
			searchTextBox.KeyDown += OnSearchTextBoxKeyDown;
			findButton.Text = Translator.MainInstance.TranslateString("Find Next");
			findButton.Location = new Point(252, 3);
			findButton.Size = new Size(100, 24);
			findButton.Click += OnFindButtonClick;
			Controls.Add(searchTextBox);
			Controls.Add(findButton);
			Height = ExpandedHeight;
			ResumeLayout(false);
		}

		public event SearchRequestedEventHandler SearchRequested;

		/// <summary>
		/// A collapsed bar takes no room; expanding it puts the cursor into the text box.
		/// </summary>
		public bool Collapsed {
			get { return collapsed; }
			set {
				collapsed = value;
				Height = value ? 0 : ExpandedHeight;
				if (!value) {
					searchTextBox.Focus();
				}
			}
		}

		public string SearchText {
			get { return searchTextBox.Text; }
			set { searchTextBox.Text = value; }
		}

		private void OnFindButtonClick(object sender, EventArgs e) {
			SearchRequested?.Invoke(this, EventArgs.Empty);
		}

		private void OnSearchTextBoxKeyDown(object sender, KeyEventArgs e) {
			if (e.KeyCode == Keys.Enter) {
				e.SuppressKeyPress = true;
				SearchRequested?.Invoke(this, EventArgs.Empty);
			}
		}
	}
}
