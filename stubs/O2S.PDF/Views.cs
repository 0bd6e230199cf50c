// Stand-in for O2S PDFView4NET's views on Windows Forms: a page view that shows one page at a zoom
// and highlights a search hit, a column of page thumbnails and a tree of bookmarks.
using System;
using System.Drawing;
using System.Windows.Forms;
using O2S.Components.PDFView4NET.Text;

namespace O2S.Components.PDFView4NET
{
    public enum PDFZoomMode { Custom }

    public enum PDFPageDisplayLayout { SinglePage, OneColumn }

    public enum UserInteractiveWorkMode { HandTool }

    public class PageClickEventArgs : EventArgs
    {
        internal PageClickEventArgs(int pageNumber) { PageNumber = pageNumber; }

        // Zero-based.
        public int PageNumber { get; }
    }

    public class BookmarkClickEventArgs : EventArgs
    {
        internal BookmarkClickEventArgs(MouseButtons mouseButton) { MouseButton = mouseButton; }

        public MouseButtons MouseButton { get; }
    }

    public class PDFPageView : UserControl
    {
        const int PageMargin = 10;
        PDFDocument document;
        int pageNumber;
        double zoom = 100;
        PDFSearchTextResult highlighted;

        public PDFPageView()
        {
            DoubleBuffered = true;
            BackColor = Color.Gray;
        }

        /// <summary>
        /// In this stub these only keep the value set. Nothing here fills forms, draws annotations
        /// or works a hand tool, and one page is shown whatever PageDisplayLayout says. The
        /// library's page view acts on these settings.
        /// </summary>
        public bool AllowFormFill { get; set; }
        public double DefaultEllipseAnnotationBorderWidth { get; set; }
        public double DefaultInkAnnotationWidth { get; set; }
        public double DefaultRectangleAnnotationBorderWidth { get; set; }
        public bool EnableRepeatedKeys { get; set; }
        public Color RequiredFormFieldHighlightColor { get; set; }
        public object SubstituteFonts { get; set; }
        public UserInteractiveWorkMode WorkMode { get; set; }
        public PDFPageDisplayLayout PageDisplayLayout { get; set; }
        public PDFZoomMode ZoomMode { get; set; }

        public PDFDocument Document
        {
            get => document;
            set
            {
                if (document != null) document.Changed -= OnDocumentChanged;
                document = value;
                if (document != null) document.Changed += OnDocumentChanged;
                OnDocumentChanged(this, EventArgs.Empty);
            }
        }

        // The zero-based page shown; kept within the document's pages.
        public int PageNumber
        {
            get => pageNumber;
            set
            {
                int count = document == null ? 0 : document.Pages.Count;
                pageNumber = Math.Max(0, Math.Min(value, count - 1));
                AutoScrollPosition = Point.Empty;
                UpdateScrollSize();
            }
        }

        // In percent of the page's real size.
        public double Zoom
        {
            get => zoom;
            set
            {
                zoom = Math.Max(10, Math.Min(value, 1600));
                ZoomMode = PDFZoomMode.Custom;
                UpdateScrollSize();
            }
        }

        public Point ScrollPosition
        {
            get => new Point(-AutoScrollPosition.X, -AutoScrollPosition.Y);
            set => AutoScrollPosition = value;
        }

        public void GoToFirstPage() => PageNumber = 0;
        public void GoToPrevPage() => PageNumber = pageNumber - 1;
        public void GoToNextPage() => PageNumber = pageNumber + 1;
        public void GoToLastPage() => PageNumber = int.MaxValue;

        public void ClearSearch()
        {
            highlighted = null;
            Invalidate();
        }

        public void HighlightSearchResult(PDFSearchTextResult result)
        {
            highlighted = result;
            Invalidate();
        }

        // Shows the hit's page, scrolled so that the hit is in sight.
        public void EnsureSearchResultVisible(PDFSearchTextResult result)
        {
            if (result.PageNumber != pageNumber) PageNumber = result.PageNumber;
            RectangleF place = ToView(result.Place);
            Rectangle view = ClientRectangle;
            if (!view.Contains(Rectangle.Round(place)))
                ScrollPosition = new Point(Math.Max(0, (int)place.X - PageMargin - AutoScrollPosition.X), Math.Max(0, (int)place.Y - PageMargin - AutoScrollPosition.Y));
        }

        PageContent CurrentPage => document != null && pageNumber < document.Pages.Count ? document.Pages[pageNumber].Content : null;

        float PixelsPerPoint
        {
            get
            {
                using (Graphics graphics = CreateGraphics())
                    return (float)(zoom / 100 * graphics.DpiX / 72);
            }
        }

        // A place on the page, in points, as a place in the control, in pixels.
        RectangleF ToView(RectangleF place)
        {
            float scale = PixelsPerPoint;
            return new RectangleF(PageMargin + AutoScrollPosition.X + place.X * scale, PageMargin + AutoScrollPosition.Y + place.Y * scale, place.Width * scale, place.Height * scale);
        }

        void OnDocumentChanged(object sender, EventArgs e)
        {
            highlighted = null;
            PageNumber = 0;
        }

        void UpdateScrollSize()
        {
            PageContent page = CurrentPage;
            float scale = PixelsPerPoint;
            AutoScrollMinSize = page == null ? Size.Empty : new Size((int)(page.Width * scale) + 2 * PageMargin, (int)(page.Height * scale) + 2 * PageMargin);
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            PageContent page = CurrentPage;
            if (page == null) return;
            float scale = PixelsPerPoint;
            var state = e.Graphics.Save();
            e.Graphics.TranslateTransform(PageMargin + AutoScrollPosition.X, PageMargin + AutoScrollPosition.Y);
            e.Graphics.ScaleTransform(scale, scale);
            // Only the words are drawn, in one generic sans-serif font over a white page. The
            // library renders the page's full content, with its own fonts, images and drawings.
            page.Draw(e.Graphics, 0, 0);
            e.Graphics.Restore(state);
            if (highlighted != null && highlighted.PageNumber == pageNumber)
            {
                using (var brush = new SolidBrush(Color.FromArgb(128, Color.Yellow)))
                    e.Graphics.FillRectangle(brush, ToView(highlighted.Place));
            }
        }
    }

    public class PDFPageThumbnailView : UserControl
    {
        const int ThumbnailWidth = 120;
        PDFDocument document;
        bool showPageNumbers = true;

        public event EventHandler<PageClickEventArgs> PageClick;

        public int[] SelectedPages { get; set; } = new int[0];

        public bool ShowPageNumbers
        {
            get => showPageNumbers;
            set { showPageNumbers = value; Fill(); }
        }

        public PDFDocument Document
        {
            get => document;
            set
            {
                if (document != null) document.Changed -= OnDocumentChanged;
                document = value;
                if (document != null) document.Changed += OnDocumentChanged;
                Fill();
            }
        }

        void OnDocumentChanged(object sender, EventArgs e) => Fill();

        // One thumbnail a page, in a column.
        void Fill()
        {
            foreach (Control old in Controls) old.Dispose();
            Controls.Clear();
            if (document == null) return;
            int top = 10;
            foreach (PDFPage page in document.Pages)
            {
                int number = page.Index;
                // Thumbnails use the same plain drawing of the words, not the library's rendering
                // of the whole page.
                var thumbnail = new PictureBox
                {
                    Image = page.Content.ToBitmap(ThumbnailWidth / page.Content.Width),
                    SizeMode = PictureBoxSizeMode.AutoSize,
                    BorderStyle = BorderStyle.FixedSingle,
                    Location = new Point(10, top),
                    Cursor = Cursors.Hand,
                };
                thumbnail.Click += (sender, e) => PageClick?.Invoke(this, new PageClickEventArgs(number));
                Controls.Add(thumbnail);
                top = thumbnail.Bottom + 10;
                if (showPageNumbers)
                {
                    var label = new Label { Text = (number + 1).ToString(), AutoSize = true, Location = new Point(10, top) };
                    Controls.Add(label);
                    top = label.Bottom + 10;
                }
            }
        }
    }

    public class PDFBookmarksView : TreeView
    {
        PDFDocument document;

        public PDFPageView PageView { get; set; }

        public PDFDocument Document
        {
            get => document;
            set
            {
                if (document != null) document.Changed -= OnDocumentChanged;
                document = value;
                if (document != null) document.Changed += OnDocumentChanged;
                OnDocumentChanged(this, EventArgs.Empty);
            }
        }

        void OnDocumentChanged(object sender, EventArgs e)
        {
            Nodes.Clear();
            if (document != null) Add(Nodes, document.Bookmarks);
            ExpandAll();
        }

        static void Add(TreeNodeCollection nodes, PDFBookmarkCollection bookmarks)
        {
            foreach (PDFBookmark bookmark in bookmarks)
            {
                TreeNode node = nodes.Add(bookmark.Title);
                node.Tag = bookmark;
                Add(node.Nodes, bookmark.Bookmarks);
            }
        }

        // A click on a bookmark shows its page in the page view.
        protected override void OnNodeMouseClick(TreeNodeMouseClickEventArgs e)
        {
            base.OnNodeMouseClick(e);
            var bookmark = (PDFBookmark)e.Node.Tag;
            if (PageView != null && bookmark.PageNumber >= 0) PageView.PageNumber = bookmark.PageNumber;
        }
    }
}
