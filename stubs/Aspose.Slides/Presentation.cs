// Stand-in for Aspose.Slides, model part: the presentation, its slides and pictures with the
// members the PowerPoint viewer calls, slide images drawn plainly (a white slide of the
// presentation's size with its texts and its picture frames), and the licence, which stays in
// evaluation mode. Sizes and places are in master units, 576 to the inch; an image at scale 1 has
// one pixel to the point.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.IO;
using System.Linq;
using System.Reflection;

namespace Aspose.Slides
{
	public class Presentation
	{
		internal byte[] FileBytes;
		internal Size SlideSize = new Size(5760, 4320);

		public Presentation(string fileName)
		{
			Slides = new SlideCollection();
			Pictures = new PictureCollection();
			PptFile.Read(this, fileName);
		}

		public SlideCollection Slides { get; private set; }

		public PictureCollection Pictures { get; private set; }

		/// <summary>Appends a slide with nothing on it.</summary>
		public Slide AddEmptySlide()
		{
			Slide slide = new Slide(this);
			Slides.Add(slide);
			return slide;
		}

		/// <summary>The slide at the 1-based position, or null.</summary>
		public Slide GetSlideByPosition(int position)
		{
			return position >= 1 && position <= Slides.Count ? Slides[position - 1] : null;
		}

		public void Save(string fileName, Export.SaveFormat format)
		{
			PptFile.Write(this, fileName);
		}
	}

	public class SlideCollection : IEnumerable
	{
		readonly List<Slide> slides = new List<Slide>();

		public int Count
		{
			get { return slides.Count; }
		}

		public int LastSlidePosition
		{
			get { return slides.Count; }
		}

		internal Slide this[int index]
		{
			get { return slides[index]; }
		}

		internal int IndexOf(Slide slide)
		{
			return slides.IndexOf(slide);
		}

		internal void Add(Slide slide)
		{
			slides.Add(slide);
		}

		public void Remove(Slide slide)
		{
			slides.Remove(slide);
		}

		public IEnumerator GetEnumerator()
		{
			return slides.GetEnumerator();
		}
	}

	class SlideText
	{
		public readonly string Text;
		public readonly Rectangle Bounds;

		public SlideText(string text, Rectangle bounds)
		{
			Text = text;
			Bounds = bounds;
		}
	}

	public class Slide
	{
		readonly Presentation presentation;
		internal readonly List<SlideText> Texts = new List<SlideText>();

		internal Slide(Presentation presentation)
		{
			this.presentation = presentation;
			Background = new Background(presentation);
			Shapes = new ShapeCollection();
		}

		/// <summary>The slide's 1-based place in the presentation.</summary>
		public int SlidePosition
		{
			get { return presentation.Slides.IndexOf(this) + 1; }
		}

		public Background Background { get; private set; }

		public ShapeCollection Shapes { get; private set; }

		public Image GetThumbnail(float scaleX, float scaleY)
		{
			Size size = presentation.SlideSize;
			return Draw(new Size(Math.Max(1, (int)Math.Round(size.Width * scaleX / 8)), Math.Max(1, (int)Math.Round(size.Height * scaleY / 8))));
		}

		public Image GetThumbnail(Size imageSize)
		{
			return Draw(imageSize);
		}

		Image Draw(Size imageSize)
		{
			Size size = presentation.SlideSize;
			Bitmap image = new Bitmap(imageSize.Width, imageSize.Height);
			using (Graphics graphics = Graphics.FromImage(image))
			using (Font title = new Font(FontFamily.GenericSansSerif, 36 * 8, FontStyle.Bold, GraphicsUnit.Pixel))
			using (Font body = new Font(FontFamily.GenericSansSerif, 24 * 8, GraphicsUnit.Pixel))
			{
				graphics.Clear(Color.White);
				graphics.InterpolationMode = InterpolationMode.HighQualityBicubic;
				graphics.ScaleTransform((float)imageSize.Width / size.Width, (float)imageSize.Height / size.Height);
				foreach (PictureFrame frame in Shapes.Frames)
					if (frame.PictureId >= 0 && frame.PictureId < presentation.Pictures.Count)
						graphics.DrawImage(presentation.Pictures[frame.PictureId].Image, frame.Bounds);
				// Texts without a place of their own stand one below the other.
				float top = size.Height / 10f;
				for (int i = 0; i < Texts.Count; i++)
				{
					Font font = i == 0 ? title : body;
					RectangleF bounds = Texts[i].Bounds;
					if (bounds.IsEmpty)
					{
						bounds = new RectangleF(size.Width / 10f, top, size.Width * 0.8f, size.Height - top);
						top += graphics.MeasureString(Texts[i].Text, font, (int)bounds.Width).Height;
					}
					graphics.DrawString(Texts[i].Text, font, Brushes.Black, bounds);
				}
			}
			return image;
		}
	}

	/// <summary>The slide's background, as big as the slide.</summary>
	public class Background
	{
		readonly Presentation presentation;

		internal Background(Presentation presentation)
		{
			this.presentation = presentation;
		}

		public int Width
		{
			get { return presentation.SlideSize.Width; }
		}

		public int Height
		{
			get { return presentation.SlideSize.Height; }
		}
	}

	public class ShapeCollection
	{
		internal readonly List<PictureFrame> Frames = new List<PictureFrame>();

		/// <summary>Adds a frame showing the picture of the id Pictures.Add gave.</summary>
		public void AddPictureFrame(int pictureId, int x, int y, int width, int height)
		{
			Frames.Add(new PictureFrame(pictureId, new Rectangle(x, y, width, height)));
		}
	}

	class PictureFrame
	{
		public readonly int PictureId;
		public readonly Rectangle Bounds;

		public PictureFrame(int pictureId, Rectangle bounds)
		{
			PictureId = pictureId;
			Bounds = bounds;
		}
	}

	public class PictureCollection
	{
		readonly List<PPImage> pictures = new List<PPImage>();

		public int Count
		{
			get { return pictures.Count; }
		}

		public PPImage this[int index]
		{
			get { return pictures[index]; }
		}

		/// <summary>Adds the picture and returns its id.</summary>
		public int Add(PPImage picture)
		{
			pictures.Add(picture);
			return pictures.Count - 1;
		}
	}

	/// <summary>A picture kept in the presentation, as the bytes of its image file.</summary>
	public class PPImage
	{
		internal readonly byte[] Data;
		Image image;

		internal PPImage(byte[] data)
		{
			Data = data;
		}

		public Image Image
		{
			get { return image ?? (image = Image.FromStream(new MemoryStream(Data))); }
		}
	}

	/// <summary>A picture read from an image file, to be added to the presentation's pictures.</summary>
	public class Picture : PPImage
	{
		public Picture(Presentation presentation, string fileName) : base(File.ReadAllBytes(fileName))
		{
		}
	}

	public class License
	{
		/// <summary>
		/// Looks for the licence file: at the path given, then beside this library, the calling
		/// assembly and the program, then among the calling assembly's resources. With none found
		/// everything goes on in evaluation mode. A file that is found cannot be verified here, so
		/// it is refused.
		/// </summary>
		public void SetLicense(string licenseName)
		{
			Assembly caller = Assembly.GetCallingAssembly();
			List<string> candidates = new List<string> { licenseName };
			foreach (Assembly assembly in new[] { typeof(License).Assembly, caller, Assembly.GetEntryAssembly() })
				if (assembly != null && !Path.IsPathRooted(licenseName))
					candidates.Add(Path.Combine(Path.GetDirectoryName(assembly.Location), licenseName));
			string found = candidates.FirstOrDefault(File.Exists)
				?? caller.GetManifestResourceNames().FirstOrDefault(name => name.EndsWith(licenseName, StringComparison.OrdinalIgnoreCase));
			if (found != null)
				throw new InvalidOperationException("The licence " + found + " is not valid.");
		}
	}
}

namespace Aspose.Slides.Export
{
	public enum SaveFormat
	{
		Ppt
	}
}
