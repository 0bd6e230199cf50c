// Stand-in for Aspose.Slides, file part: reads the slides of a PowerPoint 97-2003 compound file
// (.ppt, .pps) through OpenMcdf and writes a presentation back.
// The stand-in keeps its own changes in a way of its own: Save copies every stream of the file it
// read unchanged and adds the stream "SlidesStandIn", which holds the slides as the stand-in sees
// them (their texts and picture frames) and the pictures added. When that stream is there, reading
// takes the slides from it; the "PowerPoint Document" stream still gives the slide size.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Text;
using OpenMcdf;

namespace Aspose.Slides
{
	static class PptFile
	{
		const string DocumentStream = "PowerPoint Document";
		const string OwnStream = "SlidesStandIn";

		const int DocumentContainer = 0x03E8, DocumentAtom = 0x03E9, SlideContainer = 0x03EE, SlideListWithText = 0x0FF0,
			SlidePersistAtom = 0x03F3, UserEditAtom = 0x0FF5, PersistDirectoryAtom = 0x1772, TextCharsAtom = 0x0FA0,
			TextBytesAtom = 0x0FA8, ShapeContainer = 0xF004, ClientAnchor = 0xF010;

		public static void Read(Presentation presentation, string path)
		{
			presentation.FileBytes = File.ReadAllBytes(path);
			using (RootStorage root = RootStorage.Open(new MemoryStream(presentation.FileBytes), StorageModeFlags.None))
			{
				byte[] document = ReadStream(root, DocumentStream);
				byte[] currentUser = ReadStream(root, "Current User");
				if (document == null || currentUser == null)
					throw new InvalidDataException("The file is not a PowerPoint 97-2003 presentation.");
				Dictionary<int, int> persist = ReadPersistDirectory(document, BitConverter.ToInt32(currentUser, 16), out int documentRef);
				int documentOffset = persist[documentRef];
				List<int> slideRefs = new List<int>();
				foreach (Record record in Children(document, documentOffset))
				{
					if (record.Type == DocumentAtom)
						presentation.SlideSize = new Size(BitConverter.ToInt32(document, record.Data), BitConverter.ToInt32(document, record.Data + 4));
					else if (record.Type == SlideListWithText && record.Instance == 0)
						foreach (Record atom in Children(document, record.Offset))
							if (atom.Type == SlidePersistAtom)
								slideRefs.Add(BitConverter.ToInt32(document, atom.Data));
				}
				byte[] own = ReadStream(root, OwnStream);
				if (own != null)
				{
					ReadOwn(presentation, own);
					return;
				}
				// When the file has no "SlidesStandIn" stream, only the texts found in each
				// slide's records are taken in this stub. No pictures are loaded into Pictures and
				// no picture frames or other shapes are added to the slides. Aspose.Slides, by
				// contrast, reads a presentation's pictures and the shapes on its slides.
				foreach (int slideRef in slideRefs)
				{
					Slide slide = new Slide(presentation);
					if (persist.TryGetValue(slideRef, out int offset) && ReadRecord(document, offset).Type == SlideContainer)
						ReadTexts(document, offset, slide, Rectangle.Empty);
					presentation.Slides.Add(slide);
				}
			}
		}

		public static void Write(Presentation presentation, string path)
		{
			using (RootStorage source = RootStorage.Open(new MemoryStream(presentation.FileBytes), StorageModeFlags.None))
			using (RootStorage target = RootStorage.Create(path, OpenMcdf.Version.V3, StorageModeFlags.None))
			{
				source.CopyTo(target);
				if (target.ContainsEntry(OwnStream))
					target.Delete(OwnStream);
				using (CfbStream stream = target.CreateStream(OwnStream))
				using (BinaryWriter writer = new BinaryWriter(stream, Encoding.UTF8))
				{
					writer.Write(presentation.Slides.Count);
					foreach (Slide slide in presentation.Slides)
					{
						writer.Write(slide.Texts.Count);
						foreach (SlideText text in slide.Texts)
						{
							writer.Write(text.Text);
							WriteRectangle(writer, text.Bounds);
						}
						writer.Write(slide.Shapes.Frames.Count);
						foreach (PictureFrame frame in slide.Shapes.Frames)
						{
							writer.Write(frame.PictureId);
							WriteRectangle(writer, frame.Bounds);
						}
					}
					writer.Write(presentation.Pictures.Count);
					for (int i = 0; i < presentation.Pictures.Count; i++)
					{
						writer.Write(presentation.Pictures[i].Data.Length);
						writer.Write(presentation.Pictures[i].Data);
					}
				}
			}
		}

		static void ReadOwn(Presentation presentation, byte[] own)
		{
			using (BinaryReader reader = new BinaryReader(new MemoryStream(own), Encoding.UTF8))
			{
				int slides = reader.ReadInt32();
				for (int i = 0; i < slides; i++)
				{
					Slide slide = new Slide(presentation);
					int texts = reader.ReadInt32();
					for (int t = 0; t < texts; t++)
						slide.Texts.Add(new SlideText(reader.ReadString(), ReadRectangle(reader)));
					int frames = reader.ReadInt32();
					for (int f = 0; f < frames; f++)
						slide.Shapes.Frames.Add(new PictureFrame(reader.ReadInt32(), ReadRectangle(reader)));
					presentation.Slides.Add(slide);
				}
				int pictures = reader.ReadInt32();
				for (int i = 0; i < pictures; i++)
					presentation.Pictures.Add(new PPImage(reader.ReadBytes(reader.ReadInt32())));
			}
		}

		static void WriteRectangle(BinaryWriter writer, Rectangle rectangle)
		{
			writer.Write(rectangle.X);
			writer.Write(rectangle.Y);
			writer.Write(rectangle.Width);
			writer.Write(rectangle.Height);
		}

		static Rectangle ReadRectangle(BinaryReader reader)
		{
			return new Rectangle(reader.ReadInt32(), reader.ReadInt32(), reader.ReadInt32(), reader.ReadInt32());
		}

		static byte[] ReadStream(Storage root, string name)
		{
			if (!root.TryOpenStream(name, out CfbStream stream))
				return null;
			using (stream)
			using (MemoryStream copy = new MemoryStream())
			{
				stream.CopyTo(copy);
				return copy.ToArray();
			}
		}

		// The newest edit comes first in the chain of user edits, so an older entry never replaces
		// one already read.
		static Dictionary<int, int> ReadPersistDirectory(byte[] document, int editOffset, out int documentRef)
		{
			Dictionary<int, int> persist = new Dictionary<int, int>();
			documentRef = 0;
			bool newest = true;
			while (editOffset > 0 || newest)
			{
				Record edit = ReadRecord(document, editOffset);
				if (edit.Type != UserEditAtom)
					throw new InvalidDataException("The presentation's edit record is damaged.");
				if (newest)
					documentRef = BitConverter.ToInt32(document, edit.Data + 16);
				Record directory = ReadRecord(document, BitConverter.ToInt32(document, edit.Data + 12));
				if (directory.Type != PersistDirectoryAtom)
					throw new InvalidDataException("The presentation's persist directory is damaged.");
				for (int at = directory.Data; at < directory.Data + directory.Length;)
				{
					uint entry = BitConverter.ToUInt32(document, at);
					int first = (int)(entry & 0xFFFFF), count = (int)(entry >> 20);
					at += 4;
					for (int i = 0; i < count; i++, at += 4)
						if (!persist.ContainsKey(first + i))
							persist[first + i] = BitConverter.ToInt32(document, at);
				}
				editOffset = BitConverter.ToInt32(document, edit.Data + 8);
				newest = false;
			}
			return persist;
		}

		// The texts of a slide and of the shapes in its drawing, each placed by its shape's anchor.
		static void ReadTexts(byte[] document, int offset, Slide slide, Rectangle anchor)
		{
			foreach (Record record in Children(document, offset))
			{
				if (record.Type == ClientAnchor)
					anchor = record.Length >= 16
						? Rectangle.FromLTRB(BitConverter.ToInt32(document, record.Data + 4), BitConverter.ToInt32(document, record.Data),
							BitConverter.ToInt32(document, record.Data + 8), BitConverter.ToInt32(document, record.Data + 12))
						: Rectangle.FromLTRB(BitConverter.ToInt16(document, record.Data + 2), BitConverter.ToInt16(document, record.Data),
							BitConverter.ToInt16(document, record.Data + 4), BitConverter.ToInt16(document, record.Data + 6));
				else if (record.Type == TextCharsAtom || record.Type == TextBytesAtom)
				{
					Encoding encoding = record.Type == TextCharsAtom ? Encoding.Unicode : Encoding.GetEncoding("iso-8859-1");
					string text = encoding.GetString(document, record.Data, record.Length).Replace('\r', '\n').Replace('\v', '\n');
					slide.Texts.Add(new SlideText(text, anchor));
				}
				else if (record.IsContainer)
					ReadTexts(document, record.Offset, slide, record.Type == ShapeContainer ? Rectangle.Empty : anchor);
			}
		}

		struct Record
		{
			public int Offset, Data, Length, Type, Instance;
			public bool IsContainer;
		}

		static Record ReadRecord(byte[] document, int offset)
		{
			if (offset < 0 || offset + 8 > document.Length)
				throw new InvalidDataException("The presentation refers past its end.");
			ushort versionInstance = BitConverter.ToUInt16(document, offset);
			Record record = new Record
			{
				Offset = offset,
				Data = offset + 8,
				Type = BitConverter.ToUInt16(document, offset + 2),
				Length = BitConverter.ToInt32(document, offset + 4),
				Instance = versionInstance >> 4,
				IsContainer = (versionInstance & 0xF) == 0xF
			};
			if (record.Length < 0 || record.Data + record.Length > document.Length)
				throw new InvalidDataException("The presentation holds a damaged record.");
			return record;
		}

		static IEnumerable<Record> Children(byte[] document, int offset)
		{
			Record parent = ReadRecord(document, offset);
			for (int at = parent.Data; at + 8 <= parent.Data + parent.Length;)
			{
				Record child = ReadRecord(document, at);
				yield return child;
				at = child.Data + child.Length;
			}
		}
	}
}
