/*
 * Shows WordPerfect files read-only by running the external wpd2html.exe converter from the Wpd
 * folder beside the application and capturing its standard output as HTML. Open writes that output
 * to a temporary HTML file in the local application data folder, hands that file to the base
 * document view, then deletes it and records the original path. Output lines arrive through an
 * event handler that writes to the shared writer, so the writer must exist before the process
 * starts and be closed only after the process exits.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;

using RaltaTec.Common;
using RaltaTec.Views.Document;

namespace RaltaTec.Views.Wpd {
	[SupportedExtensions( new string[] { "WPD" } )]
	[ExtensionsGroupName( "WordPerfect Files")]
	[RequiredPlugin( "Wpd" )]
    public class WpdView : DocumentView {

        private StreamWriter htmlWriter;

		private IContainer components = null;

		public WpdView() {
			InitializeComponent();
		}

		public override bool SupportsSave {
			get {
				// Save is not offered, since the view holds only HTML converted from the original
				// file.
				return false;
			}
		}

		public override void Open(string filePath) {
            ProcessStartInfo startInfo = new ProcessStartInfo();
            startInfo.FileName = Path.Combine(Application.StartupPath, @"Wpd\wpd2html.exe");

            string workDir = Path.Combine(Application.StartupPath, @"Wpd");
            startInfo.WorkingDirectory = workDir;
            
            string tmpDir = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData);
            // The file name is fixed, so each Open truncates and reuses the same file through
            // File.Create.
            string fullPath = tmpDir + @"\RaltaTec.Wpd.html";

            htmlWriter = new StreamWriter(File.Create(fullPath));

            startInfo.RedirectStandardOutput = true;
            // Redirecting standard output requires UseShellExecute to be false.
            startInfo.UseShellExecute = false;
            // The path is quoted so that a path with spaces reaches the converter as one argument.
            startInfo.Arguments = "\"" + filePath + "\"";
            startInfo.CreateNoWindow = true;
            startInfo.WindowStyle = ProcessWindowStyle.Hidden;

            Process process = new Process();
            process.StartInfo = startInfo;

            process.OutputDataReceived += new DataReceivedEventHandler(DataReceived);

            try
            {
                process.Start();
                process.BeginOutputReadLine();
                // Waiting without a timeout blocks the caller until the converter ends and its
                // asynchronous output has been read.
                process.WaitForExit();
            }
            finally
            {
                // Closing flushes the HTML and releases the file before the viewer reads it and it
                // is deleted, also when the converter cannot be started.
                htmlWriter.Close();
                htmlWriter.Dispose();
                process.Dispose();
            }

            // The base view must finish reading the temporary HTML before it is deleted on the
            // next step.
            base.Open(fullPath);

            File.Delete(fullPath);

			// Records the WordPerfect path, not the deleted temporary HTML path.
			OpenFilePath = filePath;
		}

        private void DataReceived(object sender, DataReceivedEventArgs e)
        {
            // e.Data lacks its line break, which is written back; at end of stream it is null,
            // which writes only a line break.
            htmlWriter.WriteLine(e.Data);
        }

		protected override void Dispose(bool disposing) {
			if (disposing && components != null) {
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent() {
			components = new Container();
		}
	}
}
