namespace RaltaTec.Views.Pdf {
    partial class PdfView {
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing) {
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent() {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(PdfView));
            this.documentSearchbar1 = new RaltaTec.Common.DocumentSearchbar();
            this.components = new System.ComponentModel.Container();
            this.barManager1 = new DevExpress.XtraBars.BarManager(this.components);
            this.bar2 = new DevExpress.XtraBars.Bar();
            this.exportAsTextBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.exportAsImagesBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.printDocument = new System.Drawing.Printing.PrintDocument();
            this.splitContainerControl1 = new DevExpress.XtraEditors.SplitContainerControl();
            this.xtraTabControl1 = new DevExpress.XtraTab.XtraTabControl();
            this.pagesXtraTabPage = new DevExpress.XtraTab.XtraTabPage();
            this.pdfPageThumbnailView1 = new O2S.Components.PDFView4NET.PDFPageThumbnailView();
            this.pdfDoc = new O2S.Components.PDFView4NET.PDFDocument();
            this.bookmarksXtraTabPage = new DevExpress.XtraTab.XtraTabPage();
            this.pdfBookmarksView = new O2S.Components.PDFView4NET.PDFBookmarksView();
            this.pdfPageView1 = new O2S.Components.PDFView4NET.PDFPageView();
            this.printDialog1 = new System.Windows.Forms.PrintDialog();
            this.printPreviewDialog = new System.Windows.Forms.PrintPreviewDialog();
            this.folderBrowserDialog1 = new System.Windows.Forms.FolderBrowserDialog();
            this.textSaveFileDialog = new System.Windows.Forms.SaveFileDialog();
            ((System.ComponentModel.ISupportInitialize)(this.barManager1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1)).BeginInit();
            this.splitContainerControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xtraTabControl1)).BeginInit();
            this.xtraTabControl1.SuspendLayout();
            this.pagesXtraTabPage.SuspendLayout();
            this.bookmarksXtraTabPage.SuspendLayout();
            this.SuspendLayout();
            // 
            // documentSearchbar1
            // 
            this.documentSearchbar1.Collapsed = true;
            this.documentSearchbar1.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.documentSearchbar1.Location = new System.Drawing.Point(0, 627);
            this.documentSearchbar1.Name = "documentSearchbar1";
            this.documentSearchbar1.Size = new System.Drawing.Size(958, 0);
            this.documentSearchbar1.TabIndex = 3;
            this.documentSearchbar1.SearchRequested += new RaltaTec.Common.DocumentSearchbar.SearchRequestedEventHandler(this.documentSearchbar1_SearchRequested);
            this.documentSearchbar1.Load += new System.EventHandler(this.documentSearchbar1_Load);
            // 
            // barManager1
            // 
            this.barManager1.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.bar2});
            this.barManager1.DockControls.Add(this.barDockControlTop);
            this.barManager1.DockControls.Add(this.barDockControlBottom);
            this.barManager1.DockControls.Add(this.barDockControlLeft);
            this.barManager1.DockControls.Add(this.barDockControlRight);
            this.barManager1.Form = this;
            this.barManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.exportAsTextBarButtonItem,
            this.exportAsImagesBarButtonItem});
            this.barManager1.MaxItemId = 2;
            // 
            // bar2
            // 
            this.bar2.BarName = "Main menu";
            this.bar2.DockCol = 0;
            this.bar2.DockRow = 0;
            this.bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar2.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.exportAsTextBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.exportAsImagesBarButtonItem)});
            this.bar2.OptionsBar.AllowQuickCustomization = false;
            this.bar2.OptionsBar.DisableClose = true;
            this.bar2.OptionsBar.DisableCustomization = true;
            this.bar2.OptionsBar.DrawDragBorder = false;
            this.bar2.OptionsBar.MultiLine = true;
            this.bar2.OptionsBar.UseWholeRow = true;
            this.bar2.Text = "Main menu";
            // 
            // exportAsTextBarButtonItem
            // 
            this.exportAsTextBarButtonItem.Caption = "Export As Text";
            this.exportAsTextBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("exportAsTextBarButtonItem.Glyph")));
            this.exportAsTextBarButtonItem.Id = 0;
            this.exportAsTextBarButtonItem.Name = "exportAsTextBarButtonItem";
            this.exportAsTextBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.exportAsTextBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.exportAsTextBarButtonItem_ItemClick);
            // 
            // exportAsImagesBarButtonItem
            // 
            this.exportAsImagesBarButtonItem.Caption = "Export As Images";
            this.exportAsImagesBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("exportAsImagesBarButtonItem.Glyph")));
            this.exportAsImagesBarButtonItem.Id = 1;
            this.exportAsImagesBarButtonItem.Name = "exportAsImagesBarButtonItem";
            this.exportAsImagesBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.exportAsImagesBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.exportAsImagesBarButtonItem_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(958, 31);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 627);
            this.barDockControlBottom.Size = new System.Drawing.Size(958, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 31);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 596);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(958, 31);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 596);
            // 
            // printDocument
            // 
            this.printDocument.BeginPrint += new System.Drawing.Printing.PrintEventHandler(this.printDocument_BeginPrint);
            this.printDocument.PrintPage += new System.Drawing.Printing.PrintPageEventHandler(this.printDocument_PrintPage);
            this.printDocument.QueryPageSettings += new System.Drawing.Printing.QueryPageSettingsEventHandler(this.printDocument_QueryPageSettings);
            // 
            // splitContainerControl1
            // 
            this.splitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.splitContainerControl1.Location = new System.Drawing.Point(0, 31);
            this.splitContainerControl1.Name = "splitContainerControl1";
            // 
            // splitContainerControl1.Panel1
            // 
            this.splitContainerControl1.Panel1.Controls.Add(this.xtraTabControl1);
            this.splitContainerControl1.Panel1.Text = "Panel1";
            // 
            // splitContainerControl1.Panel2
            // 
            this.splitContainerControl1.Panel2.Controls.Add(this.pdfPageView1);
            this.splitContainerControl1.Panel2.Text = "Panel2";
            this.splitContainerControl1.Size = new System.Drawing.Size(958, 596);
            this.splitContainerControl1.SplitterPosition = 252;
            this.splitContainerControl1.TabIndex = 8;
            this.splitContainerControl1.Text = "splitContainerControl1";
            // 
            // xtraTabControl1
            // 
            this.xtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xtraTabControl1.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Right;
            this.xtraTabControl1.Location = new System.Drawing.Point(0, 0);
            this.xtraTabControl1.Name = "xtraTabControl1";
            this.xtraTabControl1.SelectedTabPage = this.pagesXtraTabPage;
            this.xtraTabControl1.Size = new System.Drawing.Size(252, 596);
            this.xtraTabControl1.TabIndex = 2;
            this.xtraTabControl1.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] {
            this.pagesXtraTabPage,
            this.bookmarksXtraTabPage});
            // 
            // pagesXtraTabPage
            // 
            this.pagesXtraTabPage.Controls.Add(this.pdfPageThumbnailView1);
            this.pagesXtraTabPage.Image = ((System.Drawing.Image)(resources.GetObject("pagesXtraTabPage.Image")));
            this.pagesXtraTabPage.Name = "pagesXtraTabPage";
            this.pagesXtraTabPage.Size = new System.Drawing.Size(246, 565);
            this.pagesXtraTabPage.Text = "Pages";
            // 
            // pdfPageThumbnailView1
            // 
            this.pdfPageThumbnailView1.AutoScroll = true;
            this.pdfPageThumbnailView1.BackColor = System.Drawing.Color.White;
            this.pdfPageThumbnailView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pdfPageThumbnailView1.Document = this.pdfDoc;
            this.pdfPageThumbnailView1.Location = new System.Drawing.Point(0, 0);
            this.pdfPageThumbnailView1.Name = "pdfPageThumbnailView1";
            this.pdfPageThumbnailView1.SelectedPages = new int[0];
            this.pdfPageThumbnailView1.ShowPageNumbers = false;
            this.pdfPageThumbnailView1.Size = new System.Drawing.Size(246, 565);
            this.pdfPageThumbnailView1.TabIndex = 0;
            this.pdfPageThumbnailView1.PageClick += new System.EventHandler<O2S.Components.PDFView4NET.PageClickEventArgs>(this.pdfPageThumbnailView1_PageClick);
            // 
            // pdfDoc
            // 
            this.pdfDoc.DelayedLoadForFileAttachments = true;
            this.pdfDoc.Metadata = null;
            this.pdfDoc.PageLayout = O2S.Components.PDFView4NET.PDFPageLayout.SinglePage;
            this.pdfDoc.PageMode = O2S.Components.PDFView4NET.PDFPageMode.None;
            this.pdfDoc.SerialNumber = "YOUR-PDFVIEW4NET-SERIAL-NUMBER";
            // 
            // bookmarksXtraTabPage
            // 
            this.bookmarksXtraTabPage.Controls.Add(this.pdfBookmarksView);
            this.bookmarksXtraTabPage.Image = ((System.Drawing.Image)(resources.GetObject("bookmarksXtraTabPage.Image")));
            this.bookmarksXtraTabPage.Name = "bookmarksXtraTabPage";
            this.bookmarksXtraTabPage.Size = new System.Drawing.Size(246, 565);
            this.bookmarksXtraTabPage.Text = "Bookmarks";
            // 
            // pdfBookmarksView
            // 
            this.pdfBookmarksView.BackColor = System.Drawing.SystemColors.Window;
            this.pdfBookmarksView.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.pdfBookmarksView.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pdfBookmarksView.Document = this.pdfDoc;
            this.pdfBookmarksView.LabelEdit = true;
            this.pdfBookmarksView.Location = new System.Drawing.Point(0, 0);
            this.pdfBookmarksView.Name = "pdfBookmarksView";
            this.pdfBookmarksView.PageView = this.pdfPageView1;
            this.pdfBookmarksView.Size = new System.Drawing.Size(246, 565);
            this.pdfBookmarksView.TabIndex = 2;
            // 
            // pdfPageView1
            // 
            this.pdfPageView1.AllowFormFill = false;
            this.pdfPageView1.AutoScroll = true;
            this.pdfPageView1.DefaultEllipseAnnotationBorderWidth = 1D;
            this.pdfPageView1.DefaultInkAnnotationWidth = 1D;
            this.pdfPageView1.DefaultRectangleAnnotationBorderWidth = 1D;
            this.pdfPageView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pdfPageView1.Document = this.pdfDoc;
            this.pdfPageView1.EnableRepeatedKeys = false;
            this.pdfPageView1.Location = new System.Drawing.Point(0, 0);
            this.pdfPageView1.Name = "pdfPageView1";
            this.pdfPageView1.PageNumber = 0;
            this.pdfPageView1.RequiredFormFieldHighlightColor = System.Drawing.Color.Empty;
            this.pdfPageView1.ScrollPosition = new System.Drawing.Point(0, 0);
            this.pdfPageView1.Size = new System.Drawing.Size(701, 596);
            this.pdfPageView1.SubstituteFonts = null;
            this.pdfPageView1.TabIndex = 0;
            this.pdfPageView1.WorkMode = O2S.Components.PDFView4NET.UserInteractiveWorkMode.HandTool;
            // 
            // printDialog1
            // 
            this.printDialog1.Document = this.printDocument;
            this.printDialog1.UseEXDialog = true;
            // 
            // printPreviewDialog
            // 
            this.printPreviewDialog.AutoScrollMargin = new System.Drawing.Size(0, 0);
            this.printPreviewDialog.AutoScrollMinSize = new System.Drawing.Size(0, 0);
            this.printPreviewDialog.ClientSize = new System.Drawing.Size(400, 300);
            this.printPreviewDialog.Document = this.printDocument;
            this.printPreviewDialog.Enabled = true;
            this.printPreviewDialog.Icon = ((System.Drawing.Icon)(resources.GetObject("printPreviewDialog.Icon")));
            this.printPreviewDialog.Name = "printPreviewDialog";
            this.printPreviewDialog.Visible = false;
            // 
            // textSaveFileDialog
            // 
            this.textSaveFileDialog.FileName = "Document";
            this.textSaveFileDialog.Filter = "Text Files|*.txt";
            // 
            // PdfView
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.Controls.Add(this.splitContainerControl1);
            this.Controls.Add(this.documentSearchbar1);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "PdfView";
            this.Load += new System.EventHandler(this.PdfView_Load);
            ((System.ComponentModel.ISupportInitialize)(this.barManager1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1)).EndInit();
            this.splitContainerControl1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xtraTabControl1)).EndInit();
            this.xtraTabControl1.ResumeLayout(false);
            this.pagesXtraTabPage.ResumeLayout(false);
            this.bookmarksXtraTabPage.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion

        private RaltaTec.Common.DocumentSearchbar documentSearchbar1;
        private DevExpress.XtraBars.BarManager barManager1;
        private DevExpress.XtraBars.Bar bar2;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraEditors.SplitContainerControl splitContainerControl1;
        private O2S.Components.PDFView4NET.PDFDocument pdfDoc;
        private O2S.Components.PDFView4NET.PDFPageView pdfPageView1;
        private System.Drawing.Printing.PrintDocument printDocument;
        private System.Windows.Forms.PrintDialog printDialog1;
        private System.Windows.Forms.PrintPreviewDialog printPreviewDialog;
        private DevExpress.XtraBars.BarButtonItem exportAsTextBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem exportAsImagesBarButtonItem;
        private System.Windows.Forms.FolderBrowserDialog folderBrowserDialog1;
        private System.Windows.Forms.SaveFileDialog textSaveFileDialog;
        private DevExpress.XtraTab.XtraTabControl xtraTabControl1;
        private DevExpress.XtraTab.XtraTabPage pagesXtraTabPage;
        private DevExpress.XtraTab.XtraTabPage bookmarksXtraTabPage;
        private O2S.Components.PDFView4NET.PDFBookmarksView pdfBookmarksView;
        private O2S.Components.PDFView4NET.PDFPageThumbnailView pdfPageThumbnailView1;
    }
}
