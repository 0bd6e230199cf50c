/*
 * Shares files by posting the user's sign-in to one configured address, using the text it answers
 * as a bearer token, and uploading each file's bytes to a second configured address. UploadFiles
 * drives the flow: AskSignIn shows a modal dialog first, then one WebClient carries the token
 * across every upload. A WebException from any web call ends the run with an error message.
 */
using System;
using System.Collections.Specialized;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using RaltaTec.Common.Properties;
using RaltaTec.Localization;

namespace RaltaTec.Facebook {
	/// <summary>
	/// Shares files on Facebook: the user signs in, then every file is sent with the token the
	/// sign-in gave. The addresses are settings.
	/// </summary>
	public static class FacebookUploader {

		/// <summary>The photo and video types Facebook takes.</summary>
		private static readonly string[] UploadExtensions = {
			".jpg", ".jpeg", ".png", ".gif", ".bmp", ".tif", ".tiff",
			".mp4", ".m4v", ".mov", ".avi", ".wmv", ".mpg", ".mpeg", ".mkv", ".flv", ".3gp", ".webm", ".ogv"
		};

		public static bool IsExtensionUploadSupported(string extension) {
			// Null becomes an empty string, which is not in the list, so it gives false; lowering
			// makes ".JPG" match ".jpg", but an extension without its dot, such as "jpg", does
			// not.
			return UploadExtensions.Contains((extension ?? string.Empty).ToLowerInvariant());
		}

		/// <summary>
		/// Asks for the user's sign-in, uploads each file and tells the result. Returns when done;
		/// nothing is sent when the sign-in is cancelled or refused.
		/// </summary>
		public static void UploadFiles(string[] files, IWin32Window owner) {
			string userName, password;
			// A cancelled dialog returns here, before any network call.
			if (!AskSignIn(owner, out userName, out password)) {
				return;
			}
			try {
				using (WebClient client = new WebClient()) {
					byte[] answer = client.UploadValues(Settings.Default.FacebookSignInAddress,
						new NameValueCollection { { "user", userName }, { "password", password } });
					// The answer body, trimmed of surrounding whitespace and newlines, becomes the
					// token; the header stays on the client for every upload in the loop.
					client.Headers[HttpRequestHeader.Authorization] = "Bearer " + Encoding.UTF8.GetString(answer).Trim();
					foreach (string file in files) {
						// The file name is escaped into the query, e.g. "my photo.jpg" becomes
						// "my%20photo.jpg"; the whole file is read into memory.
						client.UploadData(Settings.Default.FacebookUploadAddress + "?name=" + Uri.EscapeDataString(Path.GetFileName(file)),
							File.ReadAllBytes(file));
					}
				}
			} catch (WebException ex) {
				XtraMessageBox.Show(owner, Translator.MainInstance.TranslateString("Facebook upload error.") + Environment.NewLine + ex.Message,
					Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error);
				// Returning skips the success message, even when some files were already sent.
				return;
			}
			// The count is the number of files asked for, reached only when every upload finished.
			XtraMessageBox.Show(owner, string.Format(Translator.MainInstance.TranslateString("{0} file(s) shared on Facebook."), files.Length),
				Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information);
		}

		private static bool AskSignIn(IWin32Window owner, out string userName, out string password) {
			using (Form form = new Form()) {
				TextBox userBox = new TextBox { Location = new Point(110, 12), Width = 200 };
				TextBox passwordBox = new TextBox { Location = new Point(110, 40), Width = 200, UseSystemPasswordChar = true };
				Button okButton = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(154, 72) };
				Button cancelButton = new Button { Text = Translator.MainInstance.TranslateString("Cancel"), DialogResult = DialogResult.Cancel, Location = new Point(235, 72) };
				form.Controls.AddRange(new Control[] {
					new Label { Text = Translator.MainInstance.TranslateString("E-mail"), Location = new Point(12, 15), AutoSize = true }, userBox,
					new Label { Text = Translator.MainInstance.TranslateString("Password"), Location = new Point(12, 43), AutoSize = true }, passwordBox,
					okButton, cancelButton });
				form.Text = Translator.MainInstance.TranslateString("Sign in to Facebook");
				form.ClientSize = new Size(322, 108);
				form.FormBorderStyle = FormBorderStyle.FixedDialog;
				form.StartPosition = FormStartPosition.CenterParent;
				// Enter picks OK and Escape picks Cancel.
				form.AcceptButton = okButton;
				form.CancelButton = cancelButton;
				bool signIn = form.ShowDialog(owner) == DialogResult.OK;
				// The boxes are read while the form is still alive inside the using block; the out
				// values are set even on Cancel.
				userName = userBox.Text;
				password = passwordBox.Text;
				return signIn;
			}
		}
	}
}
