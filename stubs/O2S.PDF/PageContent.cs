// Stand-in for the O2S PDF components: the pages of a PDF file as PdfPig reads them (size, words at
// their positions letter by letter, text with the place of every character) and the plain drawing
// of a page.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Text;
using UglyToad.PdfPig;
using UglyToad.PdfPig.Content;

namespace O2S.Components
{
    // A letter of a word to draw: its text, the left end of its base line and its size, in points
    // from the page's top-left corner.
    internal class PageGlyph
    {
        public string Text;
        public PointF BaseLine;
        public float Size;
    }

    internal class PageContent
    {
        public float Width;
        public float Height;
        public readonly List<PageGlyph> Glyphs = new List<PageGlyph>();
        public string Text = "";
        // The place of each character of Text on the page; empty for the spaces and line breaks
        // put between words.
        public readonly List<RectangleF> CharBounds = new List<RectangleF>();

        public static List<PageContent> Read(PdfDocument document)
        {
            var pages = new List<PageContent>();
            foreach (Page page in document.GetPages())
                pages.Add(new PageContent(page));
            return pages;
        }

        PageContent(Page page)
        {
            Width = (float)page.Width;
            Height = (float)page.Height;
            var text = new StringBuilder();
            double lastBaseLine = double.NaN;
            foreach (Word word in page.GetWords())
            {
                Letter first = word.Letters[0];
                if (text.Length > 0)
                {
                    // A word on another base line starts a new line of text.
                    bool newLine = Math.Abs(first.StartBaseLine.Y - lastBaseLine) > first.PointSize / 2;
                    text.Append(newLine ? '\n' : ' ');
                    CharBounds.Add(RectangleF.Empty);
                }
                lastBaseLine = first.StartBaseLine.Y;
                foreach (Letter letter in word.Letters)
                {
                    var box = letter.GlyphRectangle;
                    var bounds = new RectangleF((float)box.Left, Height - (float)box.Top, (float)box.Width, (float)box.Height);
                    foreach (char c in letter.Value)
                    {
                        text.Append(c);
                        CharBounds.Add(bounds);
                    }
                    Glyphs.Add(new PageGlyph
                    {
                        Text = letter.Value,
                        BaseLine = new PointF((float)letter.StartBaseLine.X, Height - (float)letter.StartBaseLine.Y),
                        Size = (float)letter.PointSize,
                    });
                }
            }
            Text = text.ToString();
        }

        // The places of every occurrence of the text, ignoring case; nothing for an empty text.
        public List<RectangleF> Find(string searchText)
        {
            var hits = new List<RectangleF>();
            if (string.IsNullOrEmpty(searchText)) return hits;
            int index = Text.IndexOf(searchText, StringComparison.OrdinalIgnoreCase);
            while (index >= 0)
            {
                RectangleF place = RectangleF.Empty;
                for (int i = index; i < index + searchText.Length; i++)
                {
                    if (CharBounds[i].IsEmpty) continue;
                    place = place.IsEmpty ? CharBounds[i] : RectangleF.Union(place, CharBounds[i]);
                }
                hits.Add(place);
                index = Text.IndexOf(searchText, index + searchText.Length, StringComparison.OrdinalIgnoreCase);
            }
            return hits;
        }

        // Draws the white page and its words, one unit of the graphics a point, from (x, y).
        public void Draw(Graphics graphics, float x, float y)
        {
            GraphicsState state = graphics.Save();
            graphics.TranslateTransform(x, y);
            graphics.FillRectangle(Brushes.White, 0, 0, Width, Height);
            graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            FontFamily family = FontFamily.GenericSansSerif;
            float ascent = (float)family.GetCellAscent(FontStyle.Regular) / family.GetEmHeight(FontStyle.Regular);
            foreach (var group in Glyphs.GroupBy(g => g.Size))
            {
                using (var font = new Font(family, Math.Max(group.Key, 1f), GraphicsUnit.World))
                {
                    foreach (PageGlyph glyph in group)
                        graphics.DrawString(glyph.Text, font, Brushes.Black, glyph.BaseLine.X, glyph.BaseLine.Y - ascent * font.Size, StringFormat.GenericTypographic);
                }
            }
            graphics.Restore(state);
        }

        // The page drawn at the given scale, in pixels.
        public Bitmap ToBitmap(float scale)
        {
            var bitmap = new Bitmap(Math.Max(1, (int)Math.Ceiling(Width * scale)), Math.Max(1, (int)Math.Ceiling(Height * scale)));
            using (Graphics graphics = Graphics.FromImage(bitmap))
            {
                graphics.ScaleTransform(scale, scale);
                Draw(graphics, 0, 0);
            }
            return bitmap;
        }
    }
}
