/*
 * Extracts each 7z archive in a pipe-separated list from the first argument into the folder named
 * by the second, and shows any error's message in a dialog.
 */
using SevenZip;
using System;
namespace PluginInstaller
{
	class Program
	{
		public static void Main(string[] args)
		{
			try
			{
				if (args.Length > 1)
				{
					SevenZipBase.SetLibraryPath("7z\\7z.dll");
					// Quotes are stripped before splitting, so "a.7z|b.7z" gives two paths; the
					// first failing archive skips all later ones.
					string[] archivePaths = args[0].Replace("\"", "").Split('|');
					string targetFolder = args[1].Replace("\"", "");
					foreach (string file in archivePaths)
					{
						using (SevenZipExtractor sevenZipExtractor = new SevenZipExtractor(file, InArchiveFormat.SevenZip))
						{
							sevenZipExtractor.ExtractArchive(targetFolder);
						}
					}
				}
			}
			catch (Exception ex)
			{
				System.Windows.Forms.MessageBox.Show(ex.Message);
			}
		}
	}
}
