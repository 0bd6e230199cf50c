using System;
using System.Drawing;
using System.Windows.Forms;
using RaltaTec.Licensing;
using RaltaTec.Localization;

namespace RaltaTec.Common {
	/// <summary>
	/// Modal reminder shown to demo users, with the viewer's title and text and a button that opens
	/// the registration dialog.
	/// </summary>
	public class NagScreen : Form {

		private Label titleLabel;
		private Label bodyLabel;
		private Button registerButton;
		private Button closeButton;

		public NagScreen() {
			InitializeComponent();
			Text = Application.ProductName;
			registerButton.Text = Translator.MainInstance.TranslateString(registerButton.Text);
			closeButton.Text = Translator.MainInstance.TranslateString(closeButton.Text);
		}

		/// <summary>
		/// Shows the message and returns once it is closed: OK when the user registered a key from
		/// it, Cancel otherwise.
		/// </summary>
		public DialogResult ShowMessage(IWin32Window owner, string title, string body) {
			titleLabel.Text = title;
			bodyLabel.Text = body;
			return ShowDialog(owner) == DialogResult.OK ? DialogResult.OK : DialogResult.Cancel;
		}

		private void OnRegisterClick(object sender, EventArgs e) {
			using (RegistrationForm registrationForm = new RegistrationForm()) {
				// The message closes only after a key was activated; otherwise it stays.
				if (registrationForm.ShowDialog(this) == DialogResult.OK) {
					DialogResult = DialogResult.OK;
				}
			}
		}

		private void InitializeComponent() {
			titleLabel = new Label();
			bodyLabel = new Label();
			registerButton = new Button();
			closeButton = new Button();
			SuspendLayout();

			titleLabel.Font = new Font(Font.FontFamily, 11f, FontStyle.Bold);
			titleLabel.Location = new Point(12, 12);
			titleLabel.Size = new Size(436, 24);

			bodyLabel.Location = new Point(12, 44);
			bodyLabel.Size = new Size(436, 110);

			registerButton.Text = "Register Now";
			registerButton.Location = new Point(232, 164);
			registerButton.Size = new Size(120, 27);
			registerButton.Click += OnRegisterClick;

			closeButton.Text = "Close";
			closeButton.DialogResult = DialogResult.Cancel;
			closeButton.Location = new Point(358, 164);
			closeButton.Size = new Size(90, 27);

			AcceptButton = registerButton;
			CancelButton = closeButton;
			ClientSize = new Size(460, 203);
			Controls.Add(titleLabel);
			Controls.Add(bodyLabel);
			Controls.Add(registerButton);
			Controls.Add(closeButton);
			FormBorderStyle = FormBorderStyle.FixedDialog;
			MaximizeBox = false;
			MinimizeBox = false;
			ShowInTaskbar = false;
			StartPosition = FormStartPosition.CenterParent;
			ResumeLayout(false);
		}
	}
}
