namespace RaltaTec.Views.Picture
{
    partial class PictureView
    {
        private System.ComponentModel.IContainer components = null;

        [System.Diagnostics.DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        [System.Diagnostics.DebuggerStepThrough]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(PictureView));
            this.barManager1 = new DevExpress.XtraBars.BarManager(this.components);
            this.bar2 = new DevExpress.XtraBars.Bar();
            this.rotateCWBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.rotateCCWBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.cropBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.imageSizeBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.canvasSizeBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.flipHorizontalBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.flipVerticalBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.redEyeRemovalBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.brightnessAndContrastBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.invertColorsBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.desaturateBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.blurBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.glowBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.sepiaBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.inkSketchBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.rectangleSelectBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.ellipseSelectBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.magicWandBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.brushBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.pencilBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.eraserBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.lineBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.rectangleBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.ellipseBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.textBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.zoomBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.bar3 = new DevExpress.XtraBars.Bar();
            this.brushWidthBarStaticItem = new DevExpress.XtraBars.BarStaticItem();
            this.brushWidthBarEditItem = new DevExpress.XtraBars.BarEditItem();
            this.toolWidthRepositoryItemSpinEdit = new DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit();
            this.colorBarStaticItem = new DevExpress.XtraBars.BarStaticItem();
            this.colorBarEditItem = new DevExpress.XtraBars.BarEditItem();
            this.repositoryItemColorEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemColorEdit();
            this.fontBarEditItem = new DevExpress.XtraBars.BarEditItem();
            this.repositoryItemFontEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemFontEdit();
            this.fontSizeBarEditItem = new DevExpress.XtraBars.BarEditItem();
            this.fontSizeRepositoryItemComboBox = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.toggleBoldBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.toggleItalicBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.toggleUnderlineBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.toggleStrikethroughBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.rotateClockwisebarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.rotateCounterClockwiseBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.resizeBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.barButtonItem1 = new DevExpress.XtraBars.BarButtonItem();
            this.barButtonItem2 = new DevExpress.XtraBars.BarButtonItem();
            this.fontStyleBarEditItem = new DevExpress.XtraBars.BarEditItem();
            this.fontStyleRepositoryItemComboBox = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.barEditItem3 = new DevExpress.XtraBars.BarEditItem();
            this.repositoryItemTextEdit2 = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
            this.barEditItem4 = new DevExpress.XtraBars.BarEditItem();
            this.fontNameBarStaticItem = new DevExpress.XtraBars.BarStaticItem();
            this.barEditItem1 = new DevExpress.XtraBars.BarEditItem();
            this.repositoryItemTextEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
            this.fontStyleBarStaticItem = new DevExpress.XtraBars.BarStaticItem();
            this.fontSizeBarStaticItem = new DevExpress.XtraBars.BarStaticItem();
            this.fontSizeRepositoryItemTextEdit = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
            this.saveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
            this.panel1 = new System.Windows.Forms.Panel();
            ((System.ComponentModel.ISupportInitialize)(this.barManager1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.toolWidthRepositoryItemSpinEdit)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemColorEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemFontEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.fontSizeRepositoryItemComboBox)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.fontStyleRepositoryItemComboBox)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemTextEdit2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemTextEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.fontSizeRepositoryItemTextEdit)).BeginInit();
            this.SuspendLayout();
            // 
            // barManager1
            // 
            this.barManager1.AllowCustomization = false;
            this.barManager1.AllowQuickCustomization = false;
            this.barManager1.AllowShowToolbarsPopup = false;
            this.barManager1.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.bar2,
            this.bar1,
            this.bar3});
            this.barManager1.DockControls.Add(this.barDockControlTop);
            this.barManager1.DockControls.Add(this.barDockControlBottom);
            this.barManager1.DockControls.Add(this.barDockControlLeft);
            this.barManager1.DockControls.Add(this.barDockControlRight);
            this.barManager1.Form = this;
            this.barManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.rotateClockwisebarButtonItem,
            this.rotateCounterClockwiseBarButtonItem,
            this.resizeBarButtonItem,
            this.desaturateBarButtonItem,
            this.blurBarButtonItem,
            this.glowBarButtonItem,
            this.sepiaBarButtonItem,
            this.invertColorsBarButtonItem,
            this.inkSketchBarButtonItem,
            this.brightnessAndContrastBarButtonItem,
            this.barButtonItem1,
            this.barButtonItem2,
            this.pencilBarButtonItem,
            this.brushBarButtonItem,
            this.lineBarButtonItem,
            this.rectangleBarButtonItem,
            this.magicWandBarButtonItem,
            this.eraserBarButtonItem,
            this.rectangleSelectBarButtonItem,
            this.textBarButtonItem,
            this.flipHorizontalBarButtonItem,
            this.flipVerticalBarButtonItem,
            this.canvasSizeBarButtonItem,
            this.imageSizeBarButtonItem,
            this.cropBarButtonItem,
            this.colorBarEditItem,
            this.fontBarEditItem,
            this.fontStyleBarEditItem,
            this.barEditItem3,
            this.barEditItem4,
            this.fontSizeBarEditItem,
            this.fontNameBarStaticItem,
            this.colorBarStaticItem,
            this.barEditItem1,
            this.brushWidthBarStaticItem,
            this.fontStyleBarStaticItem,
            this.fontSizeBarStaticItem,
            this.brushWidthBarEditItem,
            this.zoomBarButtonItem,
            this.toggleBoldBarButtonItem,
            this.toggleItalicBarButtonItem,
            this.toggleUnderlineBarButtonItem,
            this.toggleStrikethroughBarButtonItem,
            this.redEyeRemovalBarButtonItem,
            this.rotateCWBarButtonItem,
            this.rotateCCWBarButtonItem,
            this.ellipseBarButtonItem,
            this.ellipseSelectBarButtonItem});
            this.barManager1.MaxItemId = 50;
            this.barManager1.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemColorEdit1,
            this.repositoryItemFontEdit1,
            this.fontSizeRepositoryItemTextEdit,
            this.repositoryItemTextEdit2,
            this.fontStyleRepositoryItemComboBox,
            this.fontSizeRepositoryItemComboBox,
            this.repositoryItemTextEdit1,
            this.toolWidthRepositoryItemSpinEdit});
            // 
            // bar2
            // 
            this.bar2.BarName = "Main menu";
            this.bar2.DockCol = 0;
            this.bar2.DockRow = 0;
            this.bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar2.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.rotateCWBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.rotateCCWBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.cropBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.imageSizeBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.canvasSizeBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.flipHorizontalBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.flipVerticalBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.redEyeRemovalBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.brightnessAndContrastBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.invertColorsBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.desaturateBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.blurBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.glowBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.sepiaBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.inkSketchBarButtonItem)});
            this.bar2.OptionsBar.AllowQuickCustomization = false;
            this.bar2.OptionsBar.DisableClose = true;
            this.bar2.OptionsBar.DisableCustomization = true;
            this.bar2.OptionsBar.DrawDragBorder = false;
            this.bar2.OptionsBar.UseWholeRow = true;
            this.bar2.Text = "Main menu";
            // 
            // rotateCWBarButtonItem
            // 
            this.rotateCWBarButtonItem.Caption = "Rotate CW 90°";
            this.rotateCWBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("rotateCWBarButtonItem.Glyph")));
            this.rotateCWBarButtonItem.Id = 46;
            this.rotateCWBarButtonItem.Name = "rotateCWBarButtonItem";
            this.rotateCWBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.rotateCWBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.rotateCWBarButtonItem_ItemClick);
            // 
            // rotateCCWBarButtonItem
            // 
            this.rotateCCWBarButtonItem.Caption = "Rotate CCW 90°";
            this.rotateCCWBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("rotateCCWBarButtonItem.Glyph")));
            this.rotateCCWBarButtonItem.Id = 47;
            this.rotateCCWBarButtonItem.Name = "rotateCCWBarButtonItem";
            this.rotateCCWBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.rotateCCWBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.rotateCCWBarButtonItem_ItemClick);
            // 
            // cropBarButtonItem
            // 
            this.cropBarButtonItem.Caption = "Crop to Selection";
            this.cropBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("cropBarButtonItem.Glyph")));
            this.cropBarButtonItem.Id = 26;
            this.cropBarButtonItem.Name = "cropBarButtonItem";
            this.cropBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.cropBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.cropBarButtonItem_ItemClick_1);
            // 
            // imageSizeBarButtonItem
            // 
            this.imageSizeBarButtonItem.Caption = "Image Size";
            this.imageSizeBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("imageSizeBarButtonItem.Glyph")));
            this.imageSizeBarButtonItem.Id = 24;
            this.imageSizeBarButtonItem.Name = "imageSizeBarButtonItem";
            this.imageSizeBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.imageSizeBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.sizeBarButtonItem_ItemClick);
            // 
            // canvasSizeBarButtonItem
            // 
            this.canvasSizeBarButtonItem.Caption = "Canvas Size";
            this.canvasSizeBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("canvasSizeBarButtonItem.Glyph")));
            this.canvasSizeBarButtonItem.Id = 23;
            this.canvasSizeBarButtonItem.Name = "canvasSizeBarButtonItem";
            this.canvasSizeBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.canvasSizeBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.canvasSizeBarButtonItem_ItemClick);
            // 
            // flipHorizontalBarButtonItem
            // 
            this.flipHorizontalBarButtonItem.Caption = "Flip Horizontal";
            this.flipHorizontalBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("flipHorizontalBarButtonItem.Glyph")));
            this.flipHorizontalBarButtonItem.Id = 21;
            this.flipHorizontalBarButtonItem.Name = "flipHorizontalBarButtonItem";
            this.flipHorizontalBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.flipHorizontalBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.flipHorizontalBarButtonItem_ItemClick);
            // 
            // flipVerticalBarButtonItem
            // 
            this.flipVerticalBarButtonItem.Caption = "Flip Vertical";
            this.flipVerticalBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("flipVerticalBarButtonItem.Glyph")));
            this.flipVerticalBarButtonItem.Id = 22;
            this.flipVerticalBarButtonItem.Name = "flipVerticalBarButtonItem";
            this.flipVerticalBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.flipVerticalBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.flipVerticalBarButtonItem_ItemClick);
            // 
            // redEyeRemovalBarButtonItem
            // 
            this.redEyeRemovalBarButtonItem.Caption = "Red Eye Removal";
            this.redEyeRemovalBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("redEyeRemovalBarButtonItem.Glyph")));
            this.redEyeRemovalBarButtonItem.Id = 45;
            this.redEyeRemovalBarButtonItem.Name = "redEyeRemovalBarButtonItem";
            this.redEyeRemovalBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.redEyeRemovalBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.redEyeRemovalBarButtonItem_ItemClick);
            // 
            // brightnessAndContrastBarButtonItem
            // 
            this.brightnessAndContrastBarButtonItem.Caption = "Brightness && Contrast";
            this.brightnessAndContrastBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("brightnessAndContrastBarButtonItem.Glyph")));
            this.brightnessAndContrastBarButtonItem.Id = 10;
            this.brightnessAndContrastBarButtonItem.Name = "brightnessAndContrastBarButtonItem";
            this.brightnessAndContrastBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.brightnessAndContrastBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.brightnessAndContrastBarButtonItem_ItemClick);
            // 
            // invertColorsBarButtonItem
            // 
            this.invertColorsBarButtonItem.Caption = "Invert Colors";
            this.invertColorsBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("invertColorsBarButtonItem.Glyph")));
            this.invertColorsBarButtonItem.Id = 8;
            this.invertColorsBarButtonItem.Name = "invertColorsBarButtonItem";
            this.invertColorsBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.invertColorsBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.invertColorsBarButtonItem_ItemClick);
            // 
            // desaturateBarButtonItem
            // 
            this.desaturateBarButtonItem.Caption = "Desaturate";
            this.desaturateBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("desaturateBarButtonItem.Glyph")));
            this.desaturateBarButtonItem.Id = 4;
            this.desaturateBarButtonItem.Name = "desaturateBarButtonItem";
            this.desaturateBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.desaturateBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.desaturateBarButtonItem_ItemClick);
            // 
            // blurBarButtonItem
            // 
            this.blurBarButtonItem.Caption = "Blur";
            this.blurBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("blurBarButtonItem.Glyph")));
            this.blurBarButtonItem.Id = 5;
            this.blurBarButtonItem.Name = "blurBarButtonItem";
            this.blurBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.blurBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.blurBarButtonItem_ItemClick);
            // 
            // glowBarButtonItem
            // 
            this.glowBarButtonItem.Caption = "Glow";
            this.glowBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("glowBarButtonItem.Glyph")));
            this.glowBarButtonItem.Id = 6;
            this.glowBarButtonItem.Name = "glowBarButtonItem";
            this.glowBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.glowBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.glowBarButtonItem_ItemClick);
            // 
            // sepiaBarButtonItem
            // 
            this.sepiaBarButtonItem.Caption = "Sepia";
            this.sepiaBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("sepiaBarButtonItem.Glyph")));
            this.sepiaBarButtonItem.Id = 7;
            this.sepiaBarButtonItem.Name = "sepiaBarButtonItem";
            this.sepiaBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.sepiaBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.sepiaBarButtonItem_ItemClick);
            // 
            // inkSketchBarButtonItem
            // 
            this.inkSketchBarButtonItem.Caption = "Ink Sketch";
            this.inkSketchBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("inkSketchBarButtonItem.Glyph")));
            this.inkSketchBarButtonItem.Id = 9;
            this.inkSketchBarButtonItem.Name = "inkSketchBarButtonItem";
            this.inkSketchBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.inkSketchBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.inkSketchBarButtonItem_ItemClick);
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools menu";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom;
            this.bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.rectangleSelectBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.ellipseSelectBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.magicWandBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.brushBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.pencilBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.eraserBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.lineBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.rectangleBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.ellipseBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.textBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.zoomBarButtonItem)});
            this.bar1.OptionsBar.AllowQuickCustomization = false;
            this.bar1.OptionsBar.DrawDragBorder = false;
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools menu";
            // 
            // rectangleSelectBarButtonItem
            // 
            this.rectangleSelectBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.rectangleSelectBarButtonItem.Caption = "Rectangle Select";
            this.rectangleSelectBarButtonItem.Down = true;
            this.rectangleSelectBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("rectangleSelectBarButtonItem.Glyph")));
            this.rectangleSelectBarButtonItem.GroupIndex = 1;
            this.rectangleSelectBarButtonItem.Id = 19;
            this.rectangleSelectBarButtonItem.Name = "rectangleSelectBarButtonItem";
            this.rectangleSelectBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.rectangleSelectBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.selectionBarButtonItem_ItemClick);
            // 
            // ellipseSelectBarButtonItem
            // 
            this.ellipseSelectBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.ellipseSelectBarButtonItem.Caption = "Ellipse Select";
            this.ellipseSelectBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("ellipseSelectBarButtonItem.Glyph")));
            this.ellipseSelectBarButtonItem.GroupIndex = 1;
            this.ellipseSelectBarButtonItem.Id = 49;
            this.ellipseSelectBarButtonItem.Name = "ellipseSelectBarButtonItem";
            this.ellipseSelectBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.ellipseSelectBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.ellipseSelectBarButtonItem_ItemClick);
            // 
            // magicWandBarButtonItem
            // 
            this.magicWandBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.magicWandBarButtonItem.Caption = "Magic Wand";
            this.magicWandBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("magicWandBarButtonItem.Glyph")));
            this.magicWandBarButtonItem.GroupIndex = 1;
            this.magicWandBarButtonItem.Id = 17;
            this.magicWandBarButtonItem.Name = "magicWandBarButtonItem";
            this.magicWandBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.magicWandBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.magicWandBarButtonItem_ItemClick);
            // 
            // brushBarButtonItem
            // 
            this.brushBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.brushBarButtonItem.Caption = "Brush";
            this.brushBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("brushBarButtonItem.Glyph")));
            this.brushBarButtonItem.GroupIndex = 1;
            this.brushBarButtonItem.Id = 14;
            this.brushBarButtonItem.Name = "brushBarButtonItem";
            this.brushBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.brushBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.brushBarButtonItem_ItemClick);
            // 
            // pencilBarButtonItem
            // 
            this.pencilBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.pencilBarButtonItem.Caption = "Pencil";
            this.pencilBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("pencilBarButtonItem.Glyph")));
            this.pencilBarButtonItem.GroupIndex = 1;
            this.pencilBarButtonItem.Id = 13;
            this.pencilBarButtonItem.Name = "pencilBarButtonItem";
            this.pencilBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.pencilBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.pencilBarButtonItem_ItemClick);
            // 
            // eraserBarButtonItem
            // 
            this.eraserBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.eraserBarButtonItem.Caption = "Eraser";
            this.eraserBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("eraserBarButtonItem.Glyph")));
            this.eraserBarButtonItem.GroupIndex = 1;
            this.eraserBarButtonItem.Id = 18;
            this.eraserBarButtonItem.Name = "eraserBarButtonItem";
            this.eraserBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.eraserBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.eraserBarButtonItem_ItemClick);
            // 
            // lineBarButtonItem
            // 
            this.lineBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.lineBarButtonItem.Caption = "Line";
            this.lineBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("lineBarButtonItem.Glyph")));
            this.lineBarButtonItem.GroupIndex = 1;
            this.lineBarButtonItem.Id = 15;
            this.lineBarButtonItem.Name = "lineBarButtonItem";
            this.lineBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.lineBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.lineBarButtonItem_ItemClick);
            // 
            // rectangleBarButtonItem
            // 
            this.rectangleBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.rectangleBarButtonItem.Caption = "Rectangle";
            this.rectangleBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("rectangleBarButtonItem.Glyph")));
            this.rectangleBarButtonItem.GroupIndex = 1;
            this.rectangleBarButtonItem.Id = 16;
            this.rectangleBarButtonItem.Name = "rectangleBarButtonItem";
            this.rectangleBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.rectangleBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.shapeBarButtonItem_ItemClick);
            // 
            // ellipseBarButtonItem
            // 
            this.ellipseBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.ellipseBarButtonItem.Caption = "Ellipse";
            this.ellipseBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("ellipseBarButtonItem.Glyph")));
            this.ellipseBarButtonItem.GroupIndex = 1;
            this.ellipseBarButtonItem.Id = 48;
            this.ellipseBarButtonItem.Name = "ellipseBarButtonItem";
            this.ellipseBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.ellipseBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.ellipseBarButtonItem_ItemClick);
            // 
            // textBarButtonItem
            // 
            this.textBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.textBarButtonItem.Caption = "Text";
            this.textBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("textBarButtonItem.Glyph")));
            this.textBarButtonItem.GroupIndex = 1;
            this.textBarButtonItem.Id = 20;
            this.textBarButtonItem.Name = "textBarButtonItem";
            this.textBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.textBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.textBarButtonItem_ItemClick);
            // 
            // zoomBarButtonItem
            // 
            this.zoomBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.zoomBarButtonItem.Caption = "Zoom";
            this.zoomBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("zoomBarButtonItem.Glyph")));
            this.zoomBarButtonItem.GroupIndex = 1;
            this.zoomBarButtonItem.Id = 40;
            this.zoomBarButtonItem.Name = "zoomBarButtonItem";
            this.zoomBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.zoomBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.zoomBarButtonItem_ItemClick);
            // 
            // bar3
            // 
            this.bar3.BarName = "Parameters toolbar";
            this.bar3.DockCol = 0;
            this.bar3.DockRow = 1;
            this.bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom;
            this.bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.brushWidthBarStaticItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.brushWidthBarEditItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.colorBarStaticItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.colorBarEditItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.fontBarEditItem, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.fontSizeBarEditItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.toggleBoldBarButtonItem, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.toggleItalicBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.toggleUnderlineBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.toggleStrikethroughBarButtonItem)});
            this.bar3.OptionsBar.AllowQuickCustomization = false;
            this.bar3.OptionsBar.DrawDragBorder = false;
            this.bar3.OptionsBar.UseWholeRow = true;
            this.bar3.Text = "Parameters toolbar";
            // 
            // brushWidthBarStaticItem
            // 
            this.brushWidthBarStaticItem.Caption = "Brush Width:";
            this.brushWidthBarStaticItem.Id = 36;
            this.brushWidthBarStaticItem.Name = "brushWidthBarStaticItem";
            this.brushWidthBarStaticItem.TextAlignment = System.Drawing.StringAlignment.Near;
            // 
            // brushWidthBarEditItem
            // 
            this.brushWidthBarEditItem.Caption = "Brush Width";
            this.brushWidthBarEditItem.Edit = this.toolWidthRepositoryItemSpinEdit;
            this.brushWidthBarEditItem.EditValue = 10F;
            this.brushWidthBarEditItem.Id = 39;
            this.brushWidthBarEditItem.Name = "brushWidthBarEditItem";
            // 
            // toolWidthRepositoryItemSpinEdit
            // 
            this.toolWidthRepositoryItemSpinEdit.AutoHeight = false;
            this.toolWidthRepositoryItemSpinEdit.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.toolWidthRepositoryItemSpinEdit.IsFloatValue = false;
            this.toolWidthRepositoryItemSpinEdit.Mask.EditMask = "N00";
            this.toolWidthRepositoryItemSpinEdit.Name = "toolWidthRepositoryItemSpinEdit";
            this.toolWidthRepositoryItemSpinEdit.EditValueChanging += new DevExpress.XtraEditors.Controls.ChangingEventHandler(this.repositoryItemSpinEdit1_EditValueChanging);
            // 
            // colorBarStaticItem
            // 
            this.colorBarStaticItem.Caption = "Color:";
            this.colorBarStaticItem.Id = 34;
            this.colorBarStaticItem.Name = "colorBarStaticItem";
            this.colorBarStaticItem.TextAlignment = System.Drawing.StringAlignment.Near;
            // 
            // colorBarEditItem
            // 
            this.colorBarEditItem.Caption = "Color";
            this.colorBarEditItem.Edit = this.repositoryItemColorEdit1;
            this.colorBarEditItem.EditValue = System.Drawing.Color.Black;
            this.colorBarEditItem.Id = 27;
            this.colorBarEditItem.ItemAppearance.Normal.ForeColor = System.Drawing.Color.Transparent;
            this.colorBarEditItem.ItemAppearance.Normal.Options.UseForeColor = true;
            this.colorBarEditItem.Name = "colorBarEditItem";
            this.colorBarEditItem.Width = 150;
            this.colorBarEditItem.EditValueChanged += new System.EventHandler(this.colorBarEditItem_EditValueChanged);
            // 
            // repositoryItemColorEdit1
            // 
            this.repositoryItemColorEdit1.Appearance.ForeColor = System.Drawing.Color.Transparent;
            this.repositoryItemColorEdit1.Appearance.Options.UseForeColor = true;
            this.repositoryItemColorEdit1.Appearance.Options.UseTextOptions = true;
            this.repositoryItemColorEdit1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.repositoryItemColorEdit1.AutoHeight = false;
            this.repositoryItemColorEdit1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemColorEdit1.Name = "repositoryItemColorEdit1";
            this.repositoryItemColorEdit1.ShowCustomColors = false;
            this.repositoryItemColorEdit1.ShowSystemColors = false;
            this.repositoryItemColorEdit1.EditValueChanging += new DevExpress.XtraEditors.Controls.ChangingEventHandler(this.repositoryItemColorEdit1_EditValueChanging);
            // 
            // fontBarEditItem
            // 
            this.fontBarEditItem.Caption = "Font";
            this.fontBarEditItem.Edit = this.repositoryItemFontEdit1;
            this.fontBarEditItem.EditValue = "Arial";
            this.fontBarEditItem.Id = 28;
            this.fontBarEditItem.Name = "fontBarEditItem";
            this.fontBarEditItem.Width = 150;
            // 
            // repositoryItemFontEdit1
            // 
            this.repositoryItemFontEdit1.AutoHeight = false;
            this.repositoryItemFontEdit1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemFontEdit1.Name = "repositoryItemFontEdit1";
            this.repositoryItemFontEdit1.EditValueChanging += new DevExpress.XtraEditors.Controls.ChangingEventHandler(this.repositoryItemFontEdit1_EditValueChanging);
            // 
            // fontSizeBarEditItem
            // 
            this.fontSizeBarEditItem.Caption = "Font Size";
            this.fontSizeBarEditItem.Edit = this.fontSizeRepositoryItemComboBox;
            this.fontSizeBarEditItem.EditValue = 24;
            this.fontSizeBarEditItem.Id = 32;
            this.fontSizeBarEditItem.Name = "fontSizeBarEditItem";
            // 
            // fontSizeRepositoryItemComboBox
            // 
            this.fontSizeRepositoryItemComboBox.AutoHeight = false;
            this.fontSizeRepositoryItemComboBox.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.fontSizeRepositoryItemComboBox.DropDownRows = 50;
            this.fontSizeRepositoryItemComboBox.Items.AddRange(new object[] {
            "8",
            "9",
            "10",
            "11",
            "12",
            "14",
            "16",
            "18",
            "20",
            "22",
            "24",
            "26",
            "28",
            "36",
            "48",
            "72"});
            this.fontSizeRepositoryItemComboBox.MaxLength = 4;
            this.fontSizeRepositoryItemComboBox.Name = "fontSizeRepositoryItemComboBox";
            this.fontSizeRepositoryItemComboBox.EditValueChanging += new DevExpress.XtraEditors.Controls.ChangingEventHandler(this.fontSizeRepositoryItemComboBox_EditValueChanging);
            // 
            // toggleBoldBarButtonItem
            // 
            this.toggleBoldBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.toggleBoldBarButtonItem.Caption = "Bold";
            this.toggleBoldBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("toggleBoldBarButtonItem.Glyph")));
            this.toggleBoldBarButtonItem.Id = 41;
            this.toggleBoldBarButtonItem.Name = "toggleBoldBarButtonItem";
            this.toggleBoldBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.toggleBoldBarButtonItem_ItemClick);
            // 
            // toggleItalicBarButtonItem
            // 
            this.toggleItalicBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.toggleItalicBarButtonItem.Caption = "Italic";
            this.toggleItalicBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("toggleItalicBarButtonItem.Glyph")));
            this.toggleItalicBarButtonItem.Id = 42;
            this.toggleItalicBarButtonItem.Name = "toggleItalicBarButtonItem";
            this.toggleItalicBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.toggleItalicBarButtonItem_ItemClick);
            // 
            // toggleUnderlineBarButtonItem
            // 
            this.toggleUnderlineBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.toggleUnderlineBarButtonItem.Caption = "Underline";
            this.toggleUnderlineBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("toggleUnderlineBarButtonItem.Glyph")));
            this.toggleUnderlineBarButtonItem.Id = 43;
            this.toggleUnderlineBarButtonItem.Name = "toggleUnderlineBarButtonItem";
            this.toggleUnderlineBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.toggleUnderlineBarButtonItem_ItemClick);
            // 
            // toggleStrikethroughBarButtonItem
            // 
            this.toggleStrikethroughBarButtonItem.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check;
            this.toggleStrikethroughBarButtonItem.Caption = "Strikethrough";
            this.toggleStrikethroughBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("toggleStrikethroughBarButtonItem.Glyph")));
            this.toggleStrikethroughBarButtonItem.Id = 44;
            this.toggleStrikethroughBarButtonItem.Name = "toggleStrikethroughBarButtonItem";
            this.toggleStrikethroughBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.toggleStrikethroughBarButtonItem_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(1450, 31);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 636);
            this.barDockControlBottom.Size = new System.Drawing.Size(1450, 62);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 31);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 605);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(1450, 31);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 605);
            // 
            // rotateClockwisebarButtonItem
            // 
            this.rotateClockwisebarButtonItem.Caption = "Rotate CW";
            this.rotateClockwisebarButtonItem.Id = 0;
            this.rotateClockwisebarButtonItem.Name = "rotateClockwisebarButtonItem";
            this.rotateClockwisebarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.rotateClockwisebarButtonItem_ItemClick);
            // 
            // rotateCounterClockwiseBarButtonItem
            // 
            this.rotateCounterClockwiseBarButtonItem.Caption = "Rotate CCW";
            this.rotateCounterClockwiseBarButtonItem.Id = 1;
            this.rotateCounterClockwiseBarButtonItem.Name = "rotateCounterClockwiseBarButtonItem";
            this.rotateCounterClockwiseBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.rotateCounterClockwiseBarButtonItem_ItemClick);
            // 
            // resizeBarButtonItem
            // 
            this.resizeBarButtonItem.Caption = "Resize";
            this.resizeBarButtonItem.Id = 2;
            this.resizeBarButtonItem.Name = "resizeBarButtonItem";
            this.resizeBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.resizeBarButtonItem_ItemClick);
            // 
            // barButtonItem1
            // 
            this.barButtonItem1.Caption = "Pencil";
            this.barButtonItem1.Id = 11;
            this.barButtonItem1.Name = "barButtonItem1";
            // 
            // barButtonItem2
            // 
            this.barButtonItem2.Caption = "Brush";
            this.barButtonItem2.Id = 12;
            this.barButtonItem2.Name = "barButtonItem2";
            // 
            // fontStyleBarEditItem
            // 
            this.fontStyleBarEditItem.Caption = "barEditItem2";
            this.fontStyleBarEditItem.Edit = this.fontStyleRepositoryItemComboBox;
            this.fontStyleBarEditItem.Enabled = false;
            this.fontStyleBarEditItem.Id = 29;
            this.fontStyleBarEditItem.Name = "fontStyleBarEditItem";
            this.fontStyleBarEditItem.Width = 100;
            // 
            // fontStyleRepositoryItemComboBox
            // 
            this.fontStyleRepositoryItemComboBox.AutoHeight = false;
            this.fontStyleRepositoryItemComboBox.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.fontStyleRepositoryItemComboBox.Items.AddRange(new object[] {
            "Regular",
            "Bold",
            "Oblique",
            "Bold Oblique"});
            this.fontStyleRepositoryItemComboBox.Name = "fontStyleRepositoryItemComboBox";
            // 
            // barEditItem3
            // 
            this.barEditItem3.Caption = "barEditItem3";
            this.barEditItem3.Edit = this.repositoryItemTextEdit2;
            this.barEditItem3.Id = 30;
            this.barEditItem3.Name = "barEditItem3";
            this.barEditItem3.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            // 
            // repositoryItemTextEdit2
            // 
            this.repositoryItemTextEdit2.AutoHeight = false;
            this.repositoryItemTextEdit2.Name = "repositoryItemTextEdit2";
            // 
            // barEditItem4
            // 
            this.barEditItem4.Caption = "Size";
            this.barEditItem4.Edit = this.fontStyleRepositoryItemComboBox;
            this.barEditItem4.Id = 31;
            this.barEditItem4.Name = "barEditItem4";
            // 
            // fontNameBarStaticItem
            // 
            this.fontNameBarStaticItem.Caption = "Font name:";
            this.fontNameBarStaticItem.Id = 33;
            this.fontNameBarStaticItem.Name = "fontNameBarStaticItem";
            this.fontNameBarStaticItem.TextAlignment = System.Drawing.StringAlignment.Near;
            // 
            // barEditItem1
            // 
            this.barEditItem1.Caption = "barEditItem1";
            this.barEditItem1.Edit = this.repositoryItemTextEdit1;
            this.barEditItem1.Id = 35;
            this.barEditItem1.Name = "barEditItem1";
            // 
            // repositoryItemTextEdit1
            // 
            this.repositoryItemTextEdit1.AutoHeight = false;
            this.repositoryItemTextEdit1.Name = "repositoryItemTextEdit1";
            // 
            // fontStyleBarStaticItem
            // 
            this.fontStyleBarStaticItem.Caption = "Font style:";
            this.fontStyleBarStaticItem.Id = 37;
            this.fontStyleBarStaticItem.Name = "fontStyleBarStaticItem";
            this.fontStyleBarStaticItem.TextAlignment = System.Drawing.StringAlignment.Near;
            // 
            // fontSizeBarStaticItem
            // 
            this.fontSizeBarStaticItem.Caption = "Font size:";
            this.fontSizeBarStaticItem.Id = 38;
            this.fontSizeBarStaticItem.Name = "fontSizeBarStaticItem";
            this.fontSizeBarStaticItem.TextAlignment = System.Drawing.StringAlignment.Near;
            // 
            // fontSizeRepositoryItemTextEdit
            // 
            this.fontSizeRepositoryItemTextEdit.AutoHeight = false;
            this.fontSizeRepositoryItemTextEdit.Name = "fontSizeRepositoryItemTextEdit";
            // 
            // panel1
            // 
            this.panel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panel1.Location = new System.Drawing.Point(0, 31);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(1450, 605);
            this.panel1.TabIndex = 4;
            // 
            // PictureView
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "PictureView";
            this.Size = new System.Drawing.Size(1450, 698);
            this.Resize += new System.EventHandler(this.PictureView_Resize);
            ((System.ComponentModel.ISupportInitialize)(this.barManager1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.toolWidthRepositoryItemSpinEdit)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemColorEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemFontEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.fontSizeRepositoryItemComboBox)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.fontStyleRepositoryItemComboBox)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemTextEdit2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemTextEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.fontSizeRepositoryItemTextEdit)).EndInit();
            this.ResumeLayout(false);
        }

        private DevExpress.XtraBars.BarManager barManager1;
        private DevExpress.XtraBars.Bar bar2;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraBars.BarButtonItem rotateClockwisebarButtonItem;
        private DevExpress.XtraBars.BarButtonItem rotateCounterClockwiseBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem resizeBarButtonItem;
        private System.Windows.Forms.SaveFileDialog saveFileDialog1;
        private System.Windows.Forms.Panel panel1;
        private DevExpress.XtraBars.BarButtonItem desaturateBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem blurBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem glowBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem inkSketchBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem sepiaBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem invertColorsBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem brightnessAndContrastBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem barButtonItem1;
        private DevExpress.XtraBars.BarButtonItem barButtonItem2;
        private DevExpress.XtraBars.Bar bar1;
        private DevExpress.XtraBars.BarButtonItem pencilBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem brushBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem lineBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem rectangleBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem magicWandBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem eraserBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem rectangleSelectBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem textBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem flipHorizontalBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem flipVerticalBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem canvasSizeBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem imageSizeBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem cropBarButtonItem;
        private DevExpress.XtraBars.Bar bar3;
        private DevExpress.XtraBars.BarEditItem colorBarEditItem;
        private DevExpress.XtraEditors.Repository.RepositoryItemColorEdit repositoryItemColorEdit1;
        private DevExpress.XtraBars.BarEditItem fontBarEditItem;
        private DevExpress.XtraEditors.Repository.RepositoryItemFontEdit repositoryItemFontEdit1;
        private DevExpress.XtraBars.BarEditItem fontStyleBarEditItem;
        private DevExpress.XtraEditors.Repository.RepositoryItemTextEdit fontSizeRepositoryItemTextEdit;
        private DevExpress.XtraBars.BarEditItem barEditItem3;
        private DevExpress.XtraEditors.Repository.RepositoryItemTextEdit repositoryItemTextEdit2;
        private DevExpress.XtraBars.BarEditItem barEditItem4;
        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox fontStyleRepositoryItemComboBox;
        private DevExpress.XtraBars.BarEditItem fontSizeBarEditItem;
        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox fontSizeRepositoryItemComboBox;
        private DevExpress.XtraBars.BarStaticItem colorBarStaticItem;
        private DevExpress.XtraBars.BarStaticItem fontNameBarStaticItem;
        private DevExpress.XtraBars.BarStaticItem brushWidthBarStaticItem;
        private DevExpress.XtraBars.BarEditItem barEditItem1;
        private DevExpress.XtraEditors.Repository.RepositoryItemTextEdit repositoryItemTextEdit1;
        private DevExpress.XtraBars.BarStaticItem fontStyleBarStaticItem;
        private DevExpress.XtraBars.BarStaticItem fontSizeBarStaticItem;
        private DevExpress.XtraBars.BarEditItem brushWidthBarEditItem;
        private DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit toolWidthRepositoryItemSpinEdit;
        private DevExpress.XtraBars.BarButtonItem zoomBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem toggleBoldBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem toggleItalicBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem toggleUnderlineBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem toggleStrikethroughBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem redEyeRemovalBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem rotateCWBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem rotateCCWBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem ellipseBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem ellipseSelectBarButtonItem;
    }
}
