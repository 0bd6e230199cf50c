/*
 * Shows a PowerPoint presentation as a list of slide thumbnails beside a zoomable view of the
 * selected slide. It also lets the user add an image as a new slide, delete or export a slide,
 * save in .ppt format, copy, print and upload slides. Open loads the file into
 * currentPresentation, which every later slide operation reads and changes. It fills imageList1
 * and listView1 so that list item N stands for slide position N+1. Unless the license is Full,
 * only the first slide gets a real thumbnail, and showing a later slide under a Demo license opens
 * a registration prompt instead.
 */
using System;
using System.IO;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using RaltaTec.Common;
using DevExpress.XtraBars;
using Aspose.Slides;
using System.Runtime.InteropServices;
using System.Drawing.Imaging;
using RaltaTec.Licensing;
using RaltaTec.Views.Picture;

namespace UniversalFileOpener.Views.Pptx
{
    /// <summary>
    /// The attributes bind this viewer to the .ppt and .pps extensions and keep it out of the
    /// designer toolbox.
    /// </summary>
    [RequiredPlugin("PowerPoint")]
    [SupportedExtensions("PPT|PowerPoint Presentation", "PPS|PowerPoint Slideshow")]
    [ToolboxItem(false)]
    [ExtensionsGroupName("Microsoft PowerPoint")]
    public class PptView : Viewer
    {
        private DevExpress.XtraEditors.SplitContainerControl splitContainerControl1;
        protected System.Windows.Forms.ListView listView1;
        protected System.Windows.Forms.ImageList imageList1;
        protected ImageZoom.ImageZoom imageZoom1;
        private DevExpress.XtraBars.BarManager barManager1;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraBars.BarButtonItem addSlideBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem deleteSlideBarButtonItem;
        protected DevExpress.XtraBars.Bar bar2;
        protected System.Windows.Forms.OpenFileDialog openFileDialog1;
        protected System.Windows.Forms.SaveFileDialog saveFileDialog1;
        private DevExpress.XtraBars.BarButtonItem exportSlideBarButtonItem;
        protected System.Windows.Forms.SaveFileDialog saveFileDialog2;
        /// <summary>
        /// Set by Open and used by every slide, save and export member, so those members expect a
        /// file to have been opened first.
        /// </summary>
        private Aspose.Slides.Presentation currentPresentation;

        /// <summary>
        /// ZoomIn and ZoomOut call this to inject a mouse-wheel event into whatever window holds
        /// the input focus.
        /// </summary>
        [DllImport("user32.dll")]
        private static extern void mouse_event(uint dwFlags, uint dx, uint dy, int dwData, UIntPtr dwExtraInfo);

        public enum MouseEventDataXButtons : uint
        {
            XBUTTON1 = 0x00000001,
            XBUTTON2 = 0x00000002,
        }

        /// <summary>
        /// Values for the dwFlags argument of mouse_event; the Flags attribute allows them to be
        /// combined.
        /// </summary>
        [Flags]
        public enum MouseEventFlags : uint
        {
            LEFTDOWN = 0x00000002,
            LEFTUP = 0x00000004,
            MIDDLEDOWN = 0x00000020,
            MIDDLEUP = 0x00000040,
            MOVE = 0x00000001,
            ABSOLUTE = 0x00008000,
            RIGHTDOWN = 0x00000008,
            RIGHTUP = 0x00000010,
            WHEEL = 0x00000800,
            XDOWN = 0x00000080,
            XUP = 0x00000100
        }

        protected override void Dispose(bool disposing)
        {
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
        }

			/// <summary>
			/// Builds the thumbnail list on the left and the zoom control on the right of a split
			/// container, plus a top toolbar whose Add, Delete and Export buttons are wired to
			/// their click handlers.
			/// </summary>
			private void InitializeComponent()
			{
				this.components = new System.ComponentModel.Container();
                System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(PptView));
                this.splitContainerControl1 = new DevExpress.XtraEditors.SplitContainerControl();
                this.listView1 = new System.Windows.Forms.ListView();
                this.imageList1 = new System.Windows.Forms.ImageList(this.components);
                this.imageZoom1 = new ImageZoom.ImageZoom();
                this.barManager1 = new DevExpress.XtraBars.BarManager(this.components);
                this.bar2 = new DevExpress.XtraBars.Bar();
                this.addSlideBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
                this.deleteSlideBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
                this.exportSlideBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
                this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
                this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
                this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
                this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
                this.openFileDialog1 = new System.Windows.Forms.OpenFileDialog();
                this.saveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
                this.saveFileDialog2 = new System.Windows.Forms.SaveFileDialog();
                ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1)).BeginInit();
                this.splitContainerControl1.SuspendLayout();
                ((System.ComponentModel.ISupportInitialize)(this.barManager1)).BeginInit();
                this.SuspendLayout();
                // 
                // splitContainerControl1
                // 
                this.splitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill;
                this.splitContainerControl1.Location = new System.Drawing.Point(0, 31);
                this.splitContainerControl1.Name = "splitContainerControl1";
                // 
                // splitContainerControl1.Panel1
                // 
                this.splitContainerControl1.Panel1.Controls.Add(this.listView1);
                this.splitContainerControl1.Panel1.Text = "Panel1";
                // 
                // splitContainerControl1.Panel2
                // 
                this.splitContainerControl1.Panel2.Controls.Add(this.imageZoom1);
                this.splitContainerControl1.Panel2.Text = "Panel2";
                this.splitContainerControl1.Size = new System.Drawing.Size(958, 596);
                this.splitContainerControl1.SplitterPosition = 328;
                this.splitContainerControl1.TabIndex = 0;
                this.splitContainerControl1.Text = "splitContainerControl1";
                // 
                // listView1
                // 
                this.listView1.Activation = System.Windows.Forms.ItemActivation.OneClick;
                this.listView1.Dock = System.Windows.Forms.DockStyle.Fill;
                this.listView1.LargeImageList = this.imageList1;
                this.listView1.Location = new System.Drawing.Point(0, 0);
                this.listView1.MultiSelect = false;
                this.listView1.Name = "listView1";
                this.listView1.Size = new System.Drawing.Size(328, 596);
                this.listView1.TabIndex = 0;
                this.listView1.UseCompatibleStateImageBehavior = false;
                this.listView1.ItemActivate += new System.EventHandler(this.listView1_ItemActivate);
                // 
                // imageList1
                // 
                this.imageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit;
                this.imageList1.ImageSize = new System.Drawing.Size(256, 192);
                this.imageList1.TransparentColor = System.Drawing.Color.Transparent;
                // 
                // imageZoom1
                // 
                this.imageZoom1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center;
                this.imageZoom1.Cursor = System.Windows.Forms.Cursors.Cross;
                this.imageZoom1.Dock = System.Windows.Forms.DockStyle.Fill;
                this.imageZoom1.Image = ((System.Drawing.Image)(resources.GetObject("imageZoom1.Image")));
                this.imageZoom1.InnerMargin = 0;
                this.imageZoom1.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic;
                this.imageZoom1.Location = new System.Drawing.Point(0, 0);
                this.imageZoom1.MenuEnabled = false;
                this.imageZoom1.Name = "imageZoom1";
                this.imageZoom1.QuickRotate = true;
                this.imageZoom1.QuickScroll = true;
                this.imageZoom1.QuickZoom = true;
                this.imageZoom1.RasterResolution = 96;
                this.imageZoom1.Size = new System.Drawing.Size(625, 596);
                this.imageZoom1.TabIndex = 0;
                this.imageZoom1.ZoomFactor = 90F;
                // 
                // barManager1
                // 
                this.barManager1.AllowCustomization = false;
                this.barManager1.AllowQuickCustomization = false;
                this.barManager1.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.bar2});
                this.barManager1.DockControls.Add(this.barDockControlTop);
                this.barManager1.DockControls.Add(this.barDockControlBottom);
                this.barManager1.DockControls.Add(this.barDockControlLeft);
                this.barManager1.DockControls.Add(this.barDockControlRight);
                this.barManager1.Form = this;
                this.barManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.deleteSlideBarButtonItem,
            this.addSlideBarButtonItem,
            this.exportSlideBarButtonItem});
                this.barManager1.MaxItemId = 3;
                // 
                // bar2
                // 
                this.bar2.BarName = "Main menu";
                this.bar2.DockCol = 0;
                this.bar2.DockRow = 0;
                this.bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
                this.bar2.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.addSlideBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.deleteSlideBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.exportSlideBarButtonItem)});
                this.bar2.OptionsBar.AllowQuickCustomization = false;
                this.bar2.OptionsBar.DisableClose = true;
                this.bar2.OptionsBar.DisableCustomization = true;
                this.bar2.OptionsBar.DrawDragBorder = false;
                this.bar2.OptionsBar.MultiLine = true;
                this.bar2.OptionsBar.UseWholeRow = true;
                this.bar2.Text = "Main menu";
                // 
                // addSlideBarButtonItem
                // 
                this.addSlideBarButtonItem.Caption = "Add Slide";
                this.addSlideBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("addSlideBarButtonItem.Glyph")));
                this.addSlideBarButtonItem.Id = 1;
                this.addSlideBarButtonItem.Name = "addSlideBarButtonItem";
                this.addSlideBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
                this.addSlideBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.addSlideBarButtonItem_ItemClick);
                // 
                // deleteSlideBarButtonItem
                // 
                this.deleteSlideBarButtonItem.Caption = "Delete Slide";
                this.deleteSlideBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("deleteSlideBarButtonItem.Glyph")));
                this.deleteSlideBarButtonItem.Id = 0;
                this.deleteSlideBarButtonItem.Name = "deleteSlideBarButtonItem";
                this.deleteSlideBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
                this.deleteSlideBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.deleteSlideBarButtonItem_ItemClick);
                // 
                // exportSlideBarButtonItem
                // 
                this.exportSlideBarButtonItem.Caption = "Export Slide";
                this.exportSlideBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("exportSlideBarButtonItem.Glyph")));
                this.exportSlideBarButtonItem.Id = 2;
                this.exportSlideBarButtonItem.Name = "exportSlideBarButtonItem";
                this.exportSlideBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
                this.exportSlideBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.exportSlideBarButtonItem_ItemClick);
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
                // openFileDialog1
                // 
                this.openFileDialog1.RestoreDirectory = true;
                // 
                // PptView
                // 
                this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
                this.Controls.Add(this.splitContainerControl1);
                this.Controls.Add(this.barDockControlLeft);
                this.Controls.Add(this.barDockControlRight);
                this.Controls.Add(this.barDockControlBottom);
                this.Controls.Add(this.barDockControlTop);
                this.Name = "PptView";
                ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1)).EndInit();
                this.splitContainerControl1.ResumeLayout(false);
                ((System.ComponentModel.ISupportInitialize)(this.barManager1)).EndInit();
                this.ResumeLayout(false);

        }

        private System.ComponentModel.IContainer components = null;
        private Aspose.Slides.License license = new Aspose.Slides.License();
        public PptView()
        {
            // Translate reads the captions InitializeComponent sets, so it must run after it.
            InitializeComponent();
            Translate();
            listView1.BackColor = imageZoom1.BackColor;
            // Restricts AddSlide to common raster image files.
            openFileDialog1.Filter = "Images" + "|*.png;*.jpg;*.jpeg;*.bmp;*.gif";
            // Only the 97-2003 .ppt format is offered, matching Save, which also writes
            // SaveFormat.Ppt.
            saveFileDialog1.Filter = "PowerPoint 97-2003 (*.ppt)" + "|*.ppt";

            //apply the license
            license.SetLicense("Aspose.Slides.lic");
        }

        /// <summary>
        /// Each English caption is used as the lookup key and replaced by its translation, so
        /// running this a second time would look up already-translated text.
        /// </summary>
        private void Translate()
        {
            addSlideBarButtonItem.Caption = RaltaTec.Localization.Translator.MainInstance.TranslateString(addSlideBarButtonItem.Caption);
            deleteSlideBarButtonItem.Caption = RaltaTec.Localization.Translator.MainInstance.TranslateString(deleteSlideBarButtonItem.Caption);
            exportSlideBarButtonItem.Caption = RaltaTec.Localization.Translator.MainInstance.TranslateString(exportSlideBarButtonItem.Caption);
        }

        public override void Open(string filePath)
        {
            base.Open(filePath);
            OpenFilePath = filePath;
            Aspose.Slides.Presentation pres = new Aspose.Slides.Presentation(filePath);
            currentPresentation = pres;
            int i = 0;
            // Positions are 1-based up to LastSlidePosition; each pass adds exactly one image and
            // one list item, keeping item index and image index equal.
            for (int pos = 1; pos <= pres.Slides.LastSlidePosition; pos++)
            {
                Aspose.Slides.Slide sld = GetSlideByPosition(pres, pos);
                System.Drawing.Image img;
                // A Full license renders every slide; any other license renders only i == 0, the
                // first slide.
                if (RaltaTec.Licensing.LicenseManager.CurrentLicense == LicenseType.Full || i == 0) //only show the first slide
                {
                    // Renders at 30% of the slide's size, for example a 1000x750 rendering becomes
                    // 300x225.
                    img = sld.GetThumbnail(0.30f, 0.30f);
                    // An ImageList draws every image at ImageSize, so ImageSize is matched to the
                    // rendered thumbnail size.
                    if (imageList1.ImageSize != img.Size)
			{
                    imageList1.ImageSize = img.Size;
			}
                    imageList1.Images.Add(img);
                }
                else
                {
                    // The slide is still rendered so the placeholder has the same size as a real
                    // thumbnail, then painted white so no content shows.
                    img = sld.GetThumbnail(0.30f, 0.30f);
                    Graphics gx = Graphics.FromImage(img);
                    using (gx) {
                    gx.Clear(Color.White);
                    // Subtracting 2 keeps the right and bottom border lines inside the bitmap.
                    gx.DrawRectangle(Pens.Black, 0, 0, img.Width - 2, img.Height - 2);
                    }
                    imageList1.Images.Add(img);
                }

                // The item has no text and shows only the thumbnail at index i, after which i
                // advances.
                listView1.Items.Add(new ListViewItem(string.Empty, i++));
            }
            // Shows the first slide at once; for an empty presentation the zoom control keeps its
            // designer image.
            if (listView1.Items.Count > 0)
                ViewSlide(listView1.Items[0]);
        }

        public override void Copy()
        {
            base.Copy();
            if (imageZoom1.Image != null)
                Clipboard.SetImage(imageZoom1.Image);
        }

        public override void ZoomIn()
        {
            base.ZoomIn();
            // Focus comes first so the injected wheel event reaches the zoom control; ZoomOut
            // sends the same delta with the opposite sign.
            imageZoom1.Focus();
            mouse_event((uint)MouseEventFlags.WHEEL, 0, 0, 2, UIntPtr.Zero);
        }

        public override void ZoomOut()
        {
            base.ZoomOut();
            imageZoom1.Focus();
            mouse_event((uint)MouseEventFlags.WHEEL, 0, 0, -2, UIntPtr.Zero);
        }

        public override void ZoomReset()
        {
            base.ZoomReset();
            imageZoom1.ZoomToCurrentPage();
        }

        public override void Print()
        {
            base.Print();
            imageZoom1.PrintShowDialog(true);
        }

        public override void QuickPrint()
        {
            base.QuickPrint();
        }

        public override void Save()
        {
            // Always writes .ppt format to the opened path, also when the file was opened as .pps.
            currentPresentation.Save(OpenFilePath, Aspose.Slides.Export.SaveFormat.Ppt);
        }

        public override void SaveAs()
        {
            saveFileDialog1.FileName = OpenFilePath;
            if (saveFileDialog1.ShowDialog() == DialogResult.OK)
            {
                currentPresentation.Save(saveFileDialog1.FileName, Aspose.Slides.Export.SaveFormat.Ppt);
                // Later calls to Save write to the new path, and listeners are told the file name
                // changed.
                OpenFilePath = saveFileDialog1.FileName;
                OnFileNameChanged(EventArgs.Empty);
            }
        }

        public override string DemoBarText
        {
            get
            {
                return "You are using the DEMO version of RaltaTec - please register now to view all slides.";
            }
        }

        public override string NagScreenTitle
        {
            get
            {
                return "Register Now To View All PowerPoint Slides";
            }
        }

        public override string NagScreenBody
        {
            get
            {
                return "You are using the DEMO version of RaltaTec, which restricts the viewing of PowerPoint files to the first slide only. " +
                "Registering your copy of RaltaTec will enable you to view ALL slides contained in the file, including unrestricted viewing, printing, and saving of over 150+ file types (file extensions).";
            }
        }

        public override bool SupportsCopy
        {
            get
            {
                return true;
            }
        }

        public override bool SupportsPrint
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

        public override bool SupportsSave
        {
            get
            {
                return true;
            }
        }

        public override bool SupportsSaveAs
        {
            get
            {
                return true;
            }
        }

        private void listView1_ItemActivate(object sender, EventArgs e)
        {
            // With OneClick activation a single click fires this, and the clicked item is the
            // focused one.
            ViewSlide(listView1.FocusedItem);
        }

        public virtual void AddSlide()
        {
            if (openFileDialog1.ShowDialog() != DialogResult.OK) return;
            // The new slide goes at the end, matching the list item appended below.
            Aspose.Slides.Slide slide = currentPresentation.AddEmptySlide();
            Aspose.Slides.Picture picture = new Aspose.Slides.Picture(currentPresentation, openFileDialog1.FileName);
            int picpos = currentPresentation.Pictures.Add(picture);
            int WidthImage = ((Aspose.Slides.PPImage)currentPresentation.Pictures[currentPresentation.Pictures.Count - 1]).Image.Width * 4;
            int HeightImage = ((Aspose.Slides.PPImage)currentPresentation.Pictures[currentPresentation.Pictures.Count - 1]).Image.Height * 4;
            int widthSlide = slide.Background.Width;
            int heightSlide = slide.Background.Height;
            int X = widthSlide / 2 - WidthImage / 2;
            int y = heightSlide / 2 - HeightImage / 2;
            // The frame spans the whole slide from its origin, so the image is stretched to the
            // slide's size whatever its aspect ratio.
            slide.Shapes.AddPictureFrame(picpos, 0, 0, widthSlide, heightSlide);
            // The fixed 256x192 rendering is scaled by the ImageList to its current ImageSize.
            imageList1.Images.Add(slide.GetThumbnail(new Size(256, 192)));
            int ImageIndex = imageList1.Images.Count - 1;
            listView1.Items.Add(new ListViewItem(string.Empty, ImageIndex));
        }

        protected virtual void DeleteSlide()
        {
            if (listView1.FocusedItem == null) return;
            ListViewItem item = listView1.FocusedItem;
            // List index 0 maps to slide position 1, so the slide is found at Index + 1.
            currentPresentation.Slides.Remove(
                currentPresentation.GetSlideByPosition(item.Index + 1)
                );
            // Every following item points one image lower, because one image leaves the ImageList.
            for (int i = item.Index + 1; i < listView1.Items.Count; i++)
                listView1.Items[i].ImageIndex--;
            listView1.Items.Remove(item);
            System.Drawing.Image img = imageList1.Images[item.ImageIndex];
            imageList1.Images.RemoveAt(item.ImageIndex);
            img.Dispose();
            // If another item holds focus it is shown; otherwise a 1x1 bitmap blanks the viewer.
            if (listView1.FocusedItem != null)
            {
                ViewSlide(listView1.FocusedItem);
            }
            else
                imageZoom1.Image = new Bitmap(1, 1);
        }

        private void addSlideBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            AddSlide();
        }

        private void deleteSlideBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            DeleteSlide();
        }

        /// <summary>
        /// Scans all slides for a matching SlidePosition and returns null if none matches.
        /// Positions below 1 or above Count throw; for example, position 3 in a two-slide file
        /// throws.
        /// </summary>
        static Aspose.Slides.Slide GetSlideByPosition(Aspose.Slides.Presentation pres, int position)
        {
            if (position <= 0) throw new Exception("Position should start from 1");
            if (pres.Slides.Count < position) throw new Exception("Position must not be greater than number of slides");
            Aspose.Slides.Slide slide = null;

            foreach (Aspose.Slides.Slide sld in pres.Slides)
                if (sld.SlidePosition == position) slide = sld;
            return slide;
        }

        protected virtual void ViewSlide(ListViewItem slideItem)
        {
            // List index 0 maps to slide position 1.
            Aspose.Slides.Slide slide = currentPresentation.GetSlideByPosition(slideItem.Index + 1);
            // Under a Demo license any slide but the first opens the prompt and leaves the current
            // view unchanged.
            if (RaltaTec.Licensing.LicenseManager.CurrentLicense == LicenseType.Demo && slideItem.Index > 0)
            {
                using (NagScreen nag = new NagScreen())
                {
                    nag.ShowMessage(this, RaltaTec.Localization.Translator.MainInstance.TranslateString(NagScreenTitle), RaltaTec.Localization.Translator.MainInstance.TranslateString(NagScreenBody));
                }
            }
            else
            {
                // Renders at full scale (1, 1) for the zoom view, unlike the 30% list thumbnails.
                imageZoom1.LoadImage(slide.GetThumbnail(1, 1));
            }
        }

        public override bool SupportsFacebook
        {
            get
            {
                return true;
            }
        }

        public override void UploadToFacebook()
        {
            // A focused item is required, yet every slide is uploaded.
            if(listView1.FocusedItem != null)
                UploadSlideToFacebook();
        }

        protected virtual void UploadSlideToFacebook()
        {
            // Each slide is rendered at full scale to pageN.png in the temp folder, with N as its
            // 1-based position, and the whole set is uploaded together before the files are
            // deleted.
            string folder = Globals.GetFvpTempPath();
            List<string> files = new List<string>();
            for (int pos = 1; pos <= currentPresentation.Slides.LastSlidePosition; pos++)
            {
                Aspose.Slides.Slide sld = GetSlideByPosition(currentPresentation, pos);
                System.Drawing.Image img = sld.GetThumbnail(1, 1);
                string tempfile = Path.Combine(folder, string.Format("page{0}.png", pos));
                files.Add(tempfile);
                img.Save(tempfile, ImageFormat.Png);
                img.Dispose();
            }
            RaltaTec.Facebook.FacebookUploader.UploadFiles(files.ToArray(), this);
            foreach (string file in files)
                File.Delete(file);
        }

        protected virtual void ExportSlide()
        {
            // Expects a focused item; the toolbar handler returns early when there is none.
            ListViewItem item = listView1.FocusedItem;
            Aspose.Slides.Slide sld = GetSlideByPosition(currentPresentation, item.Index + 1);
            saveFileDialog2.FileName = Path.GetFileNameWithoutExtension(OpenFilePath);
            // The filter is built for the opened file, and the image format is chosen from the
            // extension of the file name the user picks.
            saveFileDialog2.Filter = ImageSaver.GetSaveDialogFilter(OpenFilePath);
            if (saveFileDialog2.ShowDialog() == DialogResult.OK)
            {
                ImageSaver.SaveImageDetectFormat(sld.GetThumbnail(1, 1), saveFileDialog2.FileName);
            }
        }

        private void exportSlideBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (listView1.FocusedItem == null) return;
            ExportSlide();
        }
    }
}
