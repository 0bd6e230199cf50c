// Stand-in for O2S PDFRender4NET: a PDF file read by PdfPig whose pages are drawn plainly (white
// page of the page's size, its words at their positions), one unit a point.
using System;
using System.Collections.Generic;
using System.Drawing;
using UglyToad.PdfPig;

namespace O2S.Components.PDFRender4NET
{
    public struct PDFSize
    {
        internal PDFSize(double width, double height) { Width = width; Height = height; }

        // In points.
        public double Width { get; }
        public double Height { get; }
    }

    public class PDFFile : IDisposable
    {
        List<PageContent> pages;

        PDFFile(List<PageContent> pages) { this.pages = pages; }

        public static PDFFile Open(string filePath)
        {
            using (PdfDocument document = PdfDocument.Open(filePath))
                return new PDFFile(PageContent.Read(document));
        }

        public int PageCount => pages.Count;

        public PDFSize GetPageSize(int pageNumber) => new PDFSize(pages[pageNumber].Width, pages[pageNumber].Height);

        // The page as an image of the given resolution.
        public Bitmap GetPageImage(int pageNumber, int dpi)
        {
            Bitmap image = pages[pageNumber].ToBitmap(dpi / 72f);
            image.SetResolution(dpi, dpi);
            return image;
        }

        // Draws the page with its top-left corner at (x, y), measuring in points.
        public void RenderPage(int pageNumber, Graphics graphics, int x, int y)
        {
            graphics.PageUnit = GraphicsUnit.Point;
            pages[pageNumber].Draw(graphics, x, y);
        }

        public void Dispose() { pages = new List<PageContent>(); }
    }
}
