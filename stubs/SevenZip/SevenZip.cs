// Stand-in for SevenZipSharp (SevenZipBase, SevenZipExtractor, SevenZipCompressor): the members
// this program calls, done by SharpCompress instead of the native 7z library.
using System;
using System.IO;
using SharpCompress.Archives;
using SharpCompress.Common;
using SharpCompress.Writers;

namespace SevenZip
{
	public enum InArchiveFormat { SevenZip, Zip }

	public enum OutArchiveFormat { SevenZip, Zip }

	public abstract class SevenZipBase
	{
		static string libraryPath;

		/// <summary>Kept for the callers; SharpCompress needs no native library.</summary>
		public static void SetLibraryPath(string libraryPath)
		{
			SevenZipBase.libraryPath = libraryPath;
		}
	}

	public class SevenZipExtractor : SevenZipBase, IDisposable
	{
		readonly string archiveFullName;

		public SevenZipExtractor(string archiveFullName, InArchiveFormat format)
		{
			this.archiveFullName = archiveFullName;
		}

		/// <summary>Extracts every entry into the folder, keeping the archive's folders.</summary>
		public void ExtractArchive(string directory)
		{
			using (var archive = ArchiveFactory.Open(archiveFullName))
			{
				foreach (var entry in archive.Entries)
				{
					if (entry.IsDirectory)
						Directory.CreateDirectory(Path.Combine(directory, entry.Key));
					else
						entry.WriteToDirectory(directory, new ExtractionOptions { ExtractFullPath = true, Overwrite = true });
				}
			}
		}

		/// <summary>Nothing stays open here: ExtractArchive opens and closes the archive itself.</summary>
		public void Dispose()
		{
		}
	}

	public class SevenZipCompressor : SevenZipBase
	{
		public OutArchiveFormat ArchiveFormat { get; set; } = OutArchiveFormat.SevenZip;

		/// <summary>Writes the files, each under its own name, into a new zip archive.</summary>
		public void CompressFiles(string archiveName, params string[] fileFullNames)
		{
			using (var stream = File.Create(archiveName))
			using (var writer = WriterFactory.Open(stream, SharpCompress.Common.ArchiveType.Zip, new WriterOptions(CompressionType.Deflate)))
			{
				foreach (string file in fileFullNames)
					writer.Write(Path.GetFileName(file), file);
			}
		}
	}
}
