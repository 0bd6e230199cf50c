/*
 * Shows a PDF file through a viewer that opens the same file path in several separate handles.
 * Open loads the path into currentFile, which is used for image export and upload, and into
 * pdfDoc, which the page view, thumbnails and bookmarks all share. Every print command opens one
 * more handle, PrintFile, which the printDocument events draw from one page at a time. Those
 * events share the currentPage counter: BeginPrint sets it to zero, and PrintPage moves it
 * forward. Searching keeps a cursor of page, result index and result list, which Find and Open
 * clear and each FindNext call moves forward.
 */
using System;
using System.IO;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing.Printing;
using System.Drawing;
using O2S.Components.PDFView4NET;
using RaltaTec.Common;
using O2S.Components.PDFRender4NET;
using O2S.Components.PDFView4NET.Text;
using RaltaTec.Localization;
using RaltaTec.Licensing;
using RaltaTec.Facebook;
using DevExpress.XtraEditors;

namespace RaltaTec.Views.Pdf
{
    [ToolboxItem(false)]
    [ExtensionsGroupName("PDF documents")]
    [SupportedExtensions(new string[] { "PDF|Portable Document Format" })]
    public partial class PdfView : Viewer, ITranslatable
    {
        // The search cursor starts at page -1 with no results, so the next FindNext begins by
        // searching page 0.
        private int CurrentSearchPage = -1;
        private int CurrentSearchResultIndex = -1;
        // Render handle opened in Open; page image export and upload read pages from it, not from
        // pdfDoc.
        private PDFFile currentFile;
        private PDFSearchTextResultCollection CurrentResults;
        // Zoom state captured just after a file is opened, so ZoomReset returns the view to how it
        // first showed that file.
        private PDFZoomMode defaultZoomMode;
        private double defaultZoom;
        // Separate handle used only by the printDocument events; it is replaced on each print
        // command and released in Close.
        private PDFFile PrintFile;
        // Zero-based index of the next page to print, shared by PrintPage and QueryPageSettings.
        private int currentPage;
        // Set only while a preview runs, so that QueryPageSettings sizes the paper to each PDF
        // page.
        private bool isPrintPreview;

        // Translation runs after InitializeComponent because it rewrites the captions the designer
        // has just set.
        public PdfView()
        {
            InitializeComponent();
            if (RaltaTec.Licensing.LicenseManager.CurrentLicense == LicenseType.Demo)
                this.pdfPageView1.PageDisplayLayout = PDFPageDisplayLayout.OneColumn;
            
            this.pdfPageView1.PageDisplayLayout = PDFPageDisplayLayout.SinglePage;

            ((ITranslatable)this).Translate();
        }
        public override void UploadToFacebook()
        {
            // Renders each page at 96 dpi to page0.png, page1.png and so on in the temp folder,
            // uploads them together, then deletes them once UploadFiles returns.
            string tempPath = Globals.GetFvpTempPath();

            List<string> fileToUploadPaths = new List<string>();
            for (int i = 0; i < currentFile.PageCount; i++)
            {
                Bitmap image = currentFile.GetPageImage(i, 96);          
                string filePath = System.IO.Path.Combine(tempPath, string.Format("page{0}.png",i));
                fileToUploadPaths.Add(filePath);
                image.Save(filePath,System.Drawing.Imaging.ImageFormat.Png);
                image.Dispose();
            }

            FacebookUploader.UploadFiles(fileToUploadPaths.ToArray(),this);

            foreach (var item in fileToUploadPaths)
            {
                File.Delete(item);
            }

        }

        public override void Open(string filePath)
        {
            base.Open(filePath);
            // The path goes into both handles; pdfDoc drives the page view, thumbnails and
            // bookmarks through the bindings set in the designer.
            currentFile = PDFFile.Open(filePath);
            pdfDoc.FilePath = filePath;

            // Store default zoom settings
            defaultZoomMode = pdfPageView1.ZoomMode;
            // Read after loading so the stored values are the ones the view chose for this
            // document.
            defaultZoom = pdfPageView1.Zoom;

            // Reset search position
            this.ResetSearchPositions();

            // The bookmarks tab can be selected only when the document has at least one bookmark.
            this.UpdateToolbarPagesCount();

            if (pdfDoc.Bookmarks.Count > 0)
                this.bookmarksXtraTabPage.PageEnabled = true;
            else
                this.bookmarksXtraTabPage.PageEnabled = false;
        }
        public override void Close()
        {
            // Both handles opened in Open, and the print handle if there is one, are released here.
            currentFile.Dispose();
            pdfDoc.Close();
            if (PrintFile != null)
                PrintFile.Dispose();
        }

        public override void Print()
        {
            base.Print();
            this.OpenFileForPrinting();
            // Mono's print and preview dialogs leave their print controllers on the shared document,
            // so each command starts from a plain one.
            this.printDocument.PrintController = new StandardPrintController();
            this.isPrintPreview = false;
            // The dialog is bound to printDocument, so the printer and range chosen there apply to
            // the Print call that follows OK; Cancel prints nothing.
            if (this.printDialog1.ShowDialog() == DialogResult.OK)
            {
                this.printDocument.Print();
            }
        }

        public override void PrintPreview()
        {
            base.PrintPreview();
            this.OpenFileForPrinting();
            this.printDocument.PrintController = new StandardPrintController();
            isPrintPreview = true;

            // The preview drives the same printDocument events; because isPrintPreview is true,
            // each previewed page gets paper sized to its PDF page.
            this.printPreviewDialog.ShowDialog();
        }

        public override void QuickPrint()
        {
            base.QuickPrint();
            this.OpenFileForPrinting();
            this.printDocument.PrintController = new StandardPrintController();
            // Prints straight to the current printer settings with no dialog.
            this.printDocument.Print();
        }

        // Reopens the file from OpenFilePath, releasing any earlier print handle first, so each
        // print job starts from its own handle.
        private void OpenFileForPrinting()
        {
            if (PrintFile != null)
            {
                PrintFile.Dispose();
            }
            PrintFile = PDFFile.Open(this.OpenFilePath);
        }


        // These flags tell the host which commands this viewer supports; every one here returns
        // true.
        public override bool SupportsPrint
        {
            get
            {
                return true;
            }
        }

        public override bool SupportsQuickPrint
        {
            get
            {
                return true;
            }
        }

        public override bool SupportsPrintPreview
        {
            get
            {
                return true;
            }
        }

        public override bool SupportsFacebook
        {
            get
            {
                return true;
            }
        }

        // Puts the search cursor back to before page 0 and drops the results of the last searched
        // page.
        private void ResetSearchPositions()
        {
            this.CurrentSearchPage = -1;
            this.CurrentSearchResultIndex = -1;
            this.CurrentResults = null;
        }

        public override void Find()
        {
            base.Find();
            this.ResetSearchPositions();
            // Expanding the search bar is what lets the user enter text; its SearchRequested event
            // then calls FindNext.
            this.documentSearchbar1.Collapsed = false;
        }
        // Moves to the next hit, first within the current page's results and then through later
        // pages. Example with three pages where only page 0 has two hits: the first call searches
        // page 0 and shows hit 0, and the second call shows hit 1. The third call searches pages 1
        // and 2, finds nothing, and at the last page resets the cursor and reports that no results
        // remain.
        public override void FindNext()
        {
            base.FindNext();
            int lastPageIndex = this.pdfDoc.Pages.Count - 1;
            bool searching = true;
            while (searching)
            {
                searching = false;
                //  End of search reached?
                if (this.CurrentSearchPage == lastPageIndex && (this.CurrentResults == null || this.CurrentSearchResultIndex >= this.CurrentResults.Count - 1))
                {
                    this.ResetSearchPositions();

                    XtraMessageBox.Show("No more search results.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);

                    return;
                }

                // If we have results with given page, try next result
                if (this.CurrentResults != null && this.CurrentSearchResultIndex < this.CurrentResults.Count - 1)
                    this.CurrentSearchResultIndex++;
                else
                {
                    // Where does the search continues?
                    this.CurrentSearchPage++;
                    // Each page is searched only once, when the cursor reaches it; the result list
                    // is kept for stepping through that page's later hits.
                    this.CurrentResults = this.pdfDoc.Pages[CurrentSearchPage].SearchText(documentSearchbar1.SearchText);
                    // Search from the first occurance on page
                    this.CurrentSearchResultIndex = 0;
                    // If no results found try another page
                    if (this.CurrentResults == null || this.CurrentResults.Count == 0)
                    {
                        this.CurrentResults = null;
                        // An empty page sends the loop on to the following page, until a hit is
                        // found or the last page is reached.
                        searching = true;
                    }

                }
            }
            // The previous highlight is cleared so that only the current hit is marked.
            this.pdfPageView1.ClearSearch();
            // Ensure result is visible
            this.pdfPageView1.EnsureSearchResultVisible(this.CurrentResults[this.CurrentSearchResultIndex]);
            // Highlight result
            this.pdfPageView1.HighlightSearchResult(this.CurrentResults[this.CurrentSearchResultIndex]);
        }

        public override bool SupportsPaging
        {
            get
            {
                return true;
            }
        }

        public override bool SupportsFind
        {
            get
            {
                return true;
            }
        }

        public override bool SupportsZoom
        {
            get
            {
                return true;
            }
        }

        /// <summary>
        /// Resets zoom to default state.
        /// </summary>
        public override void ZoomReset()
        {
            // Both mode and value are restored, because setting Zoom alone would keep whatever
            // ZoomMode the user switched to.
            base.ZoomReset();
            // Restore original zoom settings
            pdfPageView1.ZoomMode = defaultZoomMode;
            pdfPageView1.Zoom = defaultZoom;
        }

        public override string DemoBarText
        {
            get { return "You are using the DEMO version of RaltaTec - please register now to view all pages."; }
        }

        public override string NagScreenBody
        {
            get
            {
                // Shown by the thumbnail click handler in demo mode, after passing through the
                // translator.
                return "You are using the DEMO version of RaltaTec, which restricts the viewing of " +
                "documents to the first page only. Registering your copy of RaltaTec will " +
                "enable you to view ALL pages of the document, including unrestricted viewing, printing, and saving of over 150+ file " +
                "types (file extensions).";
            }
        }

        public override string NagScreenTitle
        {
            get
            {
                return "Register Now To View All Pages";
            }
        }

        private void pdfBookmarksView_BookmarkClick(object sender, BookmarkClickEventArgs e)
        {
            if (e.MouseButton == MouseButtons.Right)
            {
            }
        }


        public override void NextPage()
        {
            base.NextPage();
            this.pdfPageView1.GoToNextPage();
        }

        public override void PreviousPage()
        {
            base.PreviousPage();
            this.pdfPageView1.GoToPrevPage();
        }

        public override void FirstPage()
        {
            base.FirstPage();
            this.pdfPageView1.GoToFirstPage();
        }

        public override void LastPage()
        {
            base.LastPage();
            this.pdfPageView1.GoToLastPage();
        }

        public override void ZoomIn()
        {
            base.ZoomIn();
            // Adds a fixed step of 25 to Zoom; ZoomOut subtracts the same step.
            this.pdfPageView1.Zoom += 25;
        }

        public override void ZoomOut()
        {
            base.ZoomOut();
            this.pdfPageView1.Zoom -= 25;
        }

        private void PdfView_Load(object sender, EventArgs e)
        {
            
        }

        private void pdfPageView1_Load(object sender, EventArgs e)
        {

        }

        private void ZoomInToolStripButton_Click(object sender, EventArgs e)
        {
            this.pdfPageView1.Zoom += 25;
        }

        private void ZoomOutToolStripButton_Click(object sender, EventArgs e)
        {
            this.pdfPageView1.Zoom -= 25;
        }

        private void PreviousToolStripButton_Click(object sender, EventArgs e)
        {
            this.pdfPageView1.GoToPrevPage();
        }

        private void NextToolStripButton_Click(object sender, EventArgs e)
        {
            this.pdfPageView1.GoToNextPage();
        }

        private void FirstToolStripButton_Click(object sender, EventArgs e)
        {
            this.pdfPageView1.GoToFirstPage();
        }

        private void LastToolStripButton_Click(object sender, EventArgs e)
        {
            this.pdfPageView1.GoToLastPage();
        }

        private void PrintToolStripButton_Click(object sender, EventArgs e)
        {
            // Prints through pdfDoc with default printer settings, stretching each page to the
            // paper, without going through printDocument or its events.
            PrinterSettings printerSettings = new PrinterSettings();
            O2S.Components.PDFView4NET.Printing.PDFPrintSettings settings = new O2S.Components.PDFView4NET.Printing.PDFPrintSettings(printerSettings);
            settings.PageScaling = O2S.Components.PDFView4NET.Printing.PageScaling.Stretch;
            this.pdfDoc.Print(settings);

        }

        private void documentToolbar1_PageChanged(object sender, EventArgs e)
        {
        }

        private void pdfPageView1_PageNumberChanged(object sender, EventArgs e)
        {
            // Runs whenever the page view changes page.
            this.UpdateToolbarPagesCount();
        }
        private void UpdateToolbarPagesCount()
        {
        }

        private void documentSearchbar1_Load(object sender, EventArgs e)
        {

        }

        private void documentSearchbar1_SearchRequested(object sender, EventArgs e)
        {
            this.FindNext();
        }

        private void documentNavbar1_Load(object sender, EventArgs e)
        {

        }

        private void printDocument_BeginPrint(object sender, PrintEventArgs e)
        {
            // Every job, preview included, starts again from the first page.
            currentPage = 0;
        }

        private void printDocument_PrintPage(object sender, PrintPageEventArgs e)
        {
            // PageBounds is in hundredths of an inch, and the 72/100 factor turns it into points.
            // Example: Letter paper 850x1100 gives 612x792. A landscape PDF page of 792x612 has
            // ratio 1.29 on portrait paper with ratio 0.77, so the graphics are shifted by 612 and
            // turned 90 degrees. A square page or square paper, with ratio exactly 1, is never
            // rotated.
            PDFSize size = PrintFile.GetPageSize(currentPage);
            float wOrientation = (float) size.Width / (float) size.Height;
            float pOrientation = (float) e.PageBounds.Width / (float) e.PageBounds.Height;

            float width = 72 * e.PageBounds.Width / 100;
            float heigth = 72 * e.PageBounds.Height / 100;

            // Check for orientation mismatch (rotate by 90 degrees if needed)
            if (wOrientation > 1 && pOrientation < 1)
            {
                e.Graphics.TranslateTransform(width, 0, System.Drawing.Drawing2D.MatrixOrder.Prepend);
                e.Graphics.RotateTransform(90);
            }
            if (wOrientation < 1 && pOrientation > 1)
            {
                e.Graphics.TranslateTransform(0, heigth, System.Drawing.Drawing2D.MatrixOrder.Prepend);
                e.Graphics.RotateTransform(-90);
            }

            e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;

            // Draws at the origin of whatever transform was set above.
            PrintFile.RenderPage(currentPage, e.Graphics, 0, 0);

            // The counter moves forward before HasMorePages is set, so the job stops after the
            // page at index PageCount - 1.
            currentPage++;

            //  More pages?
            e.HasMorePages = currentPage < PrintFile.PageCount;

            if (!e.HasMorePages)
            {
                // Clearing the flag at the last page keeps later print jobs on normal paper sizes.
                isPrintPreview = false;
            }

        }

        private void printDocument_QueryPageSettings(object sender, QueryPageSettingsEventArgs e)
        {
            // Handle paper size for print preview
            if (isPrintPreview)
            {
                // Turns PDF points into hundredths of an inch for the page about to print.
                // Example: 612x792 becomes 850x1100.
                PDFSize size = PrintFile.GetPageSize(currentPage);
                e.PageSettings.PaperSize = new PaperSize();
                e.PageSettings.PaperSize.Width = (int) (100 * size.Width / 72);
                e.PageSettings.PaperSize.Height = (int) (100 * size.Height / 72);
            }
        }

        private void printDocument1_PrintPage(object sender, PrintPageEventArgs e)
        {
        }

        private void pdfPageView1_Paint(object sender, PaintEventArgs e)
        {

        }

        private void exportAsImagesBarButtonItem_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Pages are written as page0.png, page1.png and so on, numbered from zero, at 96 dpi
            // into the chosen folder.
            if (this.folderBrowserDialog1.ShowDialog() == DialogResult.OK)
            {
                for (int i = 0; i < this.currentFile.PageCount; i++)
                {
                    System.Drawing.Bitmap image = currentFile.GetPageImage(i, 96);
                    image.Save(System.IO.Path.Combine(this.folderBrowserDialog1.SelectedPath,
                        string.Format("page{0}.png", i)), System.Drawing.Imaging.ImageFormat.Png);
                    image.Dispose();
                }
            }
        }

        private void exportAsTextBarButtonItem_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (this.textSaveFileDialog.ShowDialog() == DialogResult.OK)
            {
                // Each page is written under a one-based "Page n:" header followed by its
                // extracted text, with two blank lines between pages.
                using (StreamWriter sw = new StreamWriter(this.textSaveFileDialog.FileName))
                {
                    for (int i = 0; i < this.pdfDoc.Pages.Count; i++)
                    {
                        PDFPage page = this.pdfDoc.Pages[i];
                        sw.WriteLine("Page {0}:", i + 1);
                        sw.WriteLine();
                        string text = page.ExtractText();

                        sw.WriteLine(text);
                        sw.WriteLine();
                        sw.WriteLine();
                    }
                }
            }
        }

        private void pdfPageThumbnailView1_PageClick(object sender, PageClickEventArgs e)
        {
            // In demo mode only the page at index 0 can be opened; clicking any other thumbnail
            // shows the translated nag screen and the page view stays where it is.
            if (RaltaTec.Licensing.LicenseManager.CurrentLicense == LicenseType.Demo && e.PageNumber > 0)
            {
                using (NagScreen ns = new NagScreen())
                {
                    ns.ShowMessage(this, Translator.MainInstance.TranslateString(this.NagScreenTitle), Translator.MainInstance.TranslateString(this.NagScreenBody));
                }
            }
            else
            {
                this.pdfPageView1.PageNumber = e.PageNumber;
            }
        }

        void ITranslatable.Translate()
        {
            // Each caption is translated from the text it currently holds.
            this.exportAsTextBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.exportAsTextBarButtonItem.Caption);
            this.exportAsImagesBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.exportAsImagesBarButtonItem.Caption);
            this.pagesXtraTabPage.Text = Translator.MainInstance.TranslateString(this.pagesXtraTabPage.Text);
            this.bookmarksXtraTabPage.Text = Translator.MainInstance.TranslateString(this.bookmarksXtraTabPage.Text);

        }
    }
}
