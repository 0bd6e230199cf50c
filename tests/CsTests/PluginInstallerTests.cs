/*
 * Runs the plugin installer's Main the way a command line would and checks which files it
 * extracts. The first argument is a pipe-separated list of archives and the second is the target
 * folder; either may be quoted. Each archive is unpacked into a folder named after it, keeping its
 * inner folders. Run closes any form that appears and reports whether one did, which is how the
 * tests tell an error message box from a silent run.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace RaltaTec.Tests
{
	public class PluginInstallerTests
	{
		/// <summary>
		/// Data lies beside the test assembly, wherever the runner loads it from.
		/// </summary>
		static readonly string Data = Path.Combine(Path.GetDirectoryName(typeof(PluginInstallerTests).Assembly.Location), "data");

		static string NewFolder()
		{
			string folder = Path.Combine(Path.GetTempPath(), "raltatec-plugins-" + Guid.NewGuid().ToString("N"));
			Directory.CreateDirectory(folder);
			return folder;
		}

		static bool Run(params string[] args)
		{
			// A message box runs a modal loop; a timer inside that loop closes it.
			bool shown = false;
			// Closes every open form on each tick and records that a form was seen. Any open form
			// counts, so no other window may be open during these tests.
			var timer = new Timer { Interval = 200 };
			timer.Tick += (s, e) =>
			{
				foreach (Form form in Application.OpenForms.Cast<Form>().ToArray())
				{
					shown = true;
					form.Close();
				}
			};
			timer.Start();
			// The timer is disposed even when Main throws, so it cannot close forms in later
			// tests.
			try { PluginInstaller.Program.Main(args); }
			finally { timer.Dispose(); }
			return shown;
		}

		[Fact]
		public void ExtractsEveryArchiveOfTheQuotedListKeepingFolders()
		{
			string folder = NewFolder();
			string list = "\"" + Path.Combine(Data, "PluginA.7z") + "|" + Path.Combine(Data, "PluginB.7z") + "\"";

			Assert.False(Run(list, "\"" + folder + "\""));

			Assert.Equal("alpha", File.ReadAllText(Path.Combine(folder, "PluginA", "sub", "readme.txt")).Trim());
			Assert.Equal("beta", File.ReadAllText(Path.Combine(folder, "PluginB", "b.txt")).Trim());
		}

		[Fact]
		public void DoesNothingWithFewerThanTwoArguments()
		{
			string folder = NewFolder();

			// With only one argument there is no target. Nothing is extracted and no message is
			// shown.
			Assert.False(Run(Path.Combine(Data, "PluginA.7z")));

			Assert.Empty(Directory.GetFileSystemEntries(folder));
		}

		[Fact]
		public void DamagedArchiveShowsItsErrorAndStopsTheLoop()
		{
			string folder = NewFolder();

			// The damaged archive comes first in the list. Its error must appear, and the loop
			// must stop before it reaches PluginB.
			Assert.True(Run(Path.Combine(Data, "Damaged.7z") + "|" + Path.Combine(Data, "PluginB.7z"), folder));
			Assert.False(Directory.Exists(Path.Combine(folder, "PluginB")));
		}
	}
}
