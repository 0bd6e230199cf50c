// Stand-in for O2S PDFView4NET's document model: pages, text, text search and bookmarks read by
// PdfPig, and printing of the plainly drawn pages.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using O2S.Components.PDFView4NET.Printing;
using O2S.Components.PDFView4NET.Text;
using UglyToad.PdfPig;
using UglyToad.PdfPig.Outline;

namespace O2S.Components.PDFView4NET
{
    public enum PDFPageLayout { SinglePage, OneColumn, TwoColumnLeft, TwoColumnRight }

    public enum PDFPageMode { None, UseOutlines, UseThumbs, FullScreen }

    public class PDFDocument : Component
    {
        string filePath;

        public PDFDocument()
        {
            Pages = new PDFPageCollection(new List<PDFPage>());
            Bookmarks = new PDFBookmarkCollection(new List<PDFBookmark>());
        }

        // Raised when a file is loaded or the document closed, for the views that show it.
        internal event EventHandler Changed;

        public bool DelayedLoadForFileAttachments { get; set; }
        public object Metadata { get; set; }
        public PDFPageLayout PageLayout { get; set; }
        public PDFPageMode PageMode { get; set; }
        public string SerialNumber { get; set; }

        public PDFPageCollection Pages { get; private set; }
        public PDFBookmarkCollection Bookmarks { get; private set; }

        // Setting the path loads the file.
        public string FilePath
        {
            get => filePath;
            set
            {
                var pages = new List<PDFPage>();
                var bookmarks = new List<PDFBookmark>();
                using (PdfDocument document = PdfDocument.Open(value))
                {
                    foreach (PageContent content in PageContent.Read(document))
                        pages.Add(new PDFPage(content, pages.Count));
                    if (document.TryGetBookmarks(out Bookmarks outline))
                        bookmarks.AddRange(outline.Roots.Select(node => new PDFBookmark(node)));
                }
                filePath = value;
                Pages = new PDFPageCollection(pages);
                Bookmarks = new PDFBookmarkCollection(bookmarks);
                Changed?.Invoke(this, EventArgs.Empty);
            }
        }

        public void Close()
        {
            filePath = null;
            Pages = new PDFPageCollection(new List<PDFPage>());
            Bookmarks = new PDFBookmarkCollection(new List<PDFBookmark>());
            Changed?.Invoke(this, EventArgs.Empty);
        }

        // Prints every page on the printer of the settings.
        public void Print(PDFPrintSettings settings)
        {
            using (var document = new PrintDocument())
            {
                document.PrinterSettings = settings.PrinterSettings;
                int next = 0;
                document.PrintPage += (sender, e) =>
                {
                    PageContent page = Pages[next].Content;
                    Rectangle area = e.MarginBounds;
                    // Hundredths of an inch from points; stretched fills the area in both directions.
                    float scaleX = 100f / 72, scaleY = 100f / 72;
                    if (settings.PageScaling == PageScaling.Stretch)
                    {
                        scaleX = area.Width / page.Width;
                        scaleY = area.Height / page.Height;
                    }
                    e.Graphics.TranslateTransform(area.X, area.Y);
                    e.Graphics.ScaleTransform(scaleX, scaleY);
                    // Only the page's words are printed here, in black in one generic sans-serif
                    // font on a white page. The library prints the page's full content, with its
                    // own fonts, images and drawings.
                    page.Draw(e.Graphics, 0, 0);
                    next++;
                    e.HasMorePages = next < Pages.Count;
                };
                document.Print();
            }
        }
    }

    public class PDFPage
    {
        internal PDFPage(PageContent content, int index) { Content = content; Index = index; }

        internal PageContent Content { get; }
        internal int Index { get; }

        public string ExtractText() => Content.Text;

        // Every occurrence of the text on the page, ignoring case.
        public PDFSearchTextResultCollection SearchText(string text)
        {
            var results = Content.Find(text).Select(place => new PDFSearchTextResult(Index, place)).ToList();
            return new PDFSearchTextResultCollection(results);
        }
    }

    public class PDFPageCollection : ReadOnlyCollection<PDFPage>
    {
        internal PDFPageCollection(IList<PDFPage> pages) : base(pages) { }
    }

    public class PDFBookmark
    {
        internal PDFBookmark(BookmarkNode node)
        {
            Title = node.Title;
            // Zero-based; -1 for a bookmark that leads to no page of this document.
            PageNumber = node is DocumentBookmarkNode target ? target.PageNumber - 1 : -1;
            Bookmarks = new PDFBookmarkCollection(node.Children.Select(child => new PDFBookmark(child)).ToList());
        }

        internal string Title { get; }
        internal int PageNumber { get; }
        internal PDFBookmarkCollection Bookmarks { get; }
    }

    public class PDFBookmarkCollection : ReadOnlyCollection<PDFBookmark>
    {
        internal PDFBookmarkCollection(IList<PDFBookmark> bookmarks) : base(bookmarks) { }
    }
}

namespace O2S.Components.PDFView4NET.Text
{
    public class PDFSearchTextResult
    {
        internal PDFSearchTextResult(int pageNumber, RectangleF place) { PageNumber = pageNumber; Place = place; }

        // The zero-based page of the hit and its place there, in points from the page's top-left corner.
        internal int PageNumber { get; }
        internal RectangleF Place { get; }
    }

    public class PDFSearchTextResultCollection : ReadOnlyCollection<PDFSearchTextResult>
    {
        internal PDFSearchTextResultCollection(IList<PDFSearchTextResult> results) : base(results) { }
    }
}

namespace O2S.Components.PDFView4NET.Printing
{
    public enum PageScaling { None, Stretch }

    public class PDFPrintSettings
    {
        public PDFPrintSettings(PrinterSettings printerSettings) { PrinterSettings = printerSettings; }

        internal PrinterSettings PrinterSettings { get; }
        public PageScaling PageScaling { get; set; }
    }
}
