using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;

namespace RaltaTec.Views.Picture {
	/// <summary>
	/// Saving an image in the format its file name's extension names.
	/// </summary>
	public static class ImageSaver {

		private static readonly string[][] Formats = {
			new[] { "PNG Image", ".png" },
			new[] { "JPEG Image", ".jpg", ".jpeg" },
			new[] { "Bitmap Image", ".bmp" },
			new[] { "GIF Image", ".gif" },
			new[] { "TIFF Image", ".tif", ".tiff" },
		};

		/// <summary>
		/// A save dialog filter of the image formats, the one of the path's extension first.
		/// </summary>
		public static string GetSaveDialogFilter(string path) {
			string extension = (Path.GetExtension(path) ?? string.Empty).ToLowerInvariant();
			return string.Join("|", Formats.OrderBy(format => format.Contains(extension) ? 0 : 1)
				.Select(format => format[0] + "|" + string.Join(";", format.Skip(1).Select(e => "*" + e))));
		}

		/// <summary>
		/// Saves the image in the format of the file name's extension; PNG when it names none known.
		/// </summary>
		public static void SaveImageDetectFormat(Image image, string fileName) {
			ImageFormat format;
			switch ((Path.GetExtension(fileName) ?? string.Empty).ToLowerInvariant()) {
				case ".jpg":
				case ".jpeg":
					format = ImageFormat.Jpeg;
					break;
				case ".bmp":
					format = ImageFormat.Bmp;
					break;
				case ".gif":
					format = ImageFormat.Gif;
					break;
				case ".tif":
				case ".tiff":
					format = ImageFormat.Tiff;
					break;
				default:
					format = ImageFormat.Png;
					break;
			}
			image.Save(fileName, format);
		}
	}
}
