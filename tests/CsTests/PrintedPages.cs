using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Threading;

namespace RaltaTec.Tests
{
	// The PDF printer that .ci/run makes the default (cups-pdf) writes each job to ~/PDF; pdftotext reads it back.
	static class PrintedPages
	{
		static readonly string Folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF");

		static string[] Files() => Directory.Exists(Folder) ? Directory.GetFiles(Folder, "*.pdf") : new string[0];

		static string Run(string program, string arguments)
		{
			var info = new ProcessStartInfo(program, arguments) { RedirectStandardOutput = true, UseShellExecute = false };
			using (Process process = Process.Start(info))
			{
				string output = process.StandardOutput.ReadToEnd();
				process.WaitForExit();
				return output;
			}
		}

		// Runs the print and returns the words of the PDF file it made, page after page, one space apart.
		public static string Words(Action print)
		{
			string[] before = Files();
			print();
			for (int i = 0; i < 120; i++)
			{
				Thread.Sleep(250);
				string file = Files().Except(before).FirstOrDefault();
				// The file is whole once the printer's queue is empty.
				if (file == null || Run("lpstat", "-o").Trim().Length > 0) continue;
				return string.Join(" ", Run("pdftotext", "-layout \"" + file + "\" -").Split((char[])null, StringSplitOptions.RemoveEmptyEntries));
			}
			throw new TimeoutException("Nothing was printed to " + Folder);
		}
	}
}
