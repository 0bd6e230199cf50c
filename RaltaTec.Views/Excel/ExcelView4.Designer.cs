namespace RaltaTec.Views.Excel
{
    partial class ExcelView4
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ExcelView4));
            this.components = new System.ComponentModel.Container();
            this.barManager1 = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.editFormattingBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.addSheetBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.insertSheetBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.renameSheetBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.removeActiveSheetBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.clearSheetsBarButtonItem = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.saveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
            this.printDialog1 = new System.Windows.Forms.PrintDialog();
            this.workbookView1 = new SpreadsheetGear.Windows.Forms.WorkbookView();
            ((System.ComponentModel.ISupportInitialize)(this.barManager1)).BeginInit();
            this.SuspendLayout();
            // 
            // barManager1
            // 
            this.barManager1.AllowCustomization = false;
            this.barManager1.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.bar1});
            this.barManager1.DockControls.Add(this.barDockControlTop);
            this.barManager1.DockControls.Add(this.barDockControlBottom);
            this.barManager1.DockControls.Add(this.barDockControlLeft);
            this.barManager1.DockControls.Add(this.barDockControlRight);
            this.barManager1.Form = this;
            this.barManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.addSheetBarButtonItem,
            this.insertSheetBarButtonItem,
            this.removeActiveSheetBarButtonItem,
            this.clearSheetsBarButtonItem,
            this.renameSheetBarButtonItem,
            this.editFormattingBarButtonItem});
            this.barManager1.MaxItemId = 6;
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.editFormattingBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.addSheetBarButtonItem, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.insertSheetBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.renameSheetBarButtonItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.removeActiveSheetBarButtonItem, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.clearSheetsBarButtonItem)});
            this.bar1.OptionsBar.AllowQuickCustomization = false;
            this.bar1.OptionsBar.DisableClose = true;
            this.bar1.OptionsBar.DisableCustomization = true;
            this.bar1.OptionsBar.DrawDragBorder = false;
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // editFormattingBarButtonItem
            // 
            this.editFormattingBarButtonItem.Caption = "Edit Formatting";
            this.editFormattingBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("editFormattingBarButtonItem.Glyph")));
            this.editFormattingBarButtonItem.Id = 5;
            this.editFormattingBarButtonItem.Name = "editFormattingBarButtonItem";
            this.editFormattingBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.editFormattingBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.editFormattingBarButtonItem_ItemClick);
            // 
            // addSheetBarButtonItem
            // 
            this.addSheetBarButtonItem.Caption = "Add Sheet";
            this.addSheetBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("addSheetBarButtonItem.Glyph")));
            this.addSheetBarButtonItem.Id = 0;
            this.addSheetBarButtonItem.Name = "addSheetBarButtonItem";
            this.addSheetBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.addSheetBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.addSheetBarButtonItem_ItemClick);
            // 
            // insertSheetBarButtonItem
            // 
            this.insertSheetBarButtonItem.Caption = "Insert Sheet";
            this.insertSheetBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("insertSheetBarButtonItem.Glyph")));
            this.insertSheetBarButtonItem.Id = 1;
            this.insertSheetBarButtonItem.Name = "insertSheetBarButtonItem";
            this.insertSheetBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.insertSheetBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.insertSheetBarButtonItem_ItemClick);
            // 
            // renameSheetBarButtonItem
            // 
            this.renameSheetBarButtonItem.Caption = "Rename Active Sheet";
            this.renameSheetBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("renameSheetBarButtonItem.Glyph")));
            this.renameSheetBarButtonItem.Id = 4;
            this.renameSheetBarButtonItem.Name = "renameSheetBarButtonItem";
            this.renameSheetBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.renameSheetBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.renameSheetBarButtonItem_ItemClick);
            // 
            // removeActiveSheetBarButtonItem
            // 
            this.removeActiveSheetBarButtonItem.Caption = "Remove Active Sheet";
            this.removeActiveSheetBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("removeActiveSheetBarButtonItem.Glyph")));
            this.removeActiveSheetBarButtonItem.Id = 2;
            this.removeActiveSheetBarButtonItem.Name = "removeActiveSheetBarButtonItem";
            this.removeActiveSheetBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.removeActiveSheetBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.removeActiveSheetBarButtonItem_ItemClick);
            // 
            // clearSheetsBarButtonItem
            // 
            this.clearSheetsBarButtonItem.Caption = "Remove All Sheets";
            this.clearSheetsBarButtonItem.Glyph = ((System.Drawing.Image)(resources.GetObject("clearSheetsBarButtonItem.Glyph")));
            this.clearSheetsBarButtonItem.Id = 3;
            this.clearSheetsBarButtonItem.Name = "clearSheetsBarButtonItem";
            this.clearSheetsBarButtonItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            this.clearSheetsBarButtonItem.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.clearSheetsBarButtonItem_ItemClick);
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
            // printDialog1
            // 
            this.printDialog1.AllowPrintToFile = false;
            this.printDialog1.UseEXDialog = true;
            // 
            // workbookView1
            // 
            this.workbookView1.AllowChartExplorer = false;
            this.workbookView1.AllowWorkbookDesigner = false;
            this.workbookView1.AllowWorkbookExplorer = false;
            this.workbookView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.workbookView1.Location = new System.Drawing.Point(0, 31);
            this.workbookView1.Name = "workbookView1";
            this.workbookView1.Size = new System.Drawing.Size(958, 596);
            this.workbookView1.TabIndex = 20;
            this.workbookView1.WorkbookSetState = resources.GetString("workbookView1.WorkbookSetState");
            // 
            // ExcelView4
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.Controls.Add(this.workbookView1);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "ExcelView4";
            ((System.ComponentModel.ISupportInitialize)(this.barManager1)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private DevExpress.XtraBars.BarManager barManager1;
        private DevExpress.XtraBars.Bar bar1;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraBars.BarButtonItem addSheetBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem insertSheetBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem removeActiveSheetBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem clearSheetsBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem renameSheetBarButtonItem;
        private DevExpress.XtraBars.BarButtonItem editFormattingBarButtonItem;
        private System.Windows.Forms.SaveFileDialog saveFileDialog1;
        private System.Windows.Forms.PrintDialog printDialog1;
        private SpreadsheetGear.Windows.Forms.WorkbookView workbookView1;
    }
}
