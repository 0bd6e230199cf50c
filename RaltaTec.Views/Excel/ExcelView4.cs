/*
 * Shows an XLS/XLSX workbook in a SpreadsheetGear WorkbookView and connects it to the Viewer base
 * class. The base class's save, print, clipboard, find and undo/redo overrides call into that
 * control, and toolbar handlers add, insert, rename and remove worksheets. Every handler that
 * changes the workbook takes the view's lock first and releases it in a finally block, so the lock
 * is freed even when the operation throws. Those failures appear in a warning box and are not
 * rethrown. The constructor trims the control's built-in context menu before Translate runs, so
 * only the remaining items get translated.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using RaltaTec.Common;
using Image = System.Drawing.Image;

namespace RaltaTec.Views.Excel
{
    [SupportedExtensions("XLS", "XLSX")]
    [ExtensionsGroupName("Microsoft Excel Documents")]
    public partial class ExcelView4 : Viewer, RaltaTec.Localization.ITranslatable
    {
        /// <summary>
        /// Loads the designer controls, then removes items by name from the spreadsheet control's
        /// own context menu. The loop walks backwards so that removing an item does not shift the
        /// indexes of items not yet visited.
        /// </summary>
        public ExcelView4()
        {
            InitializeComponent();
            for (int i = workbookView1.ContextMenuStrip.Items.Count - 1; i >= 0; i--)
            {
                ToolStripItem item = workbookView1.ContextMenuStrip.Items[i];
                // The negated chain of inequalities is true exactly when the item's name equals
                // one of the listed names, so only those items are removed and all others stay.
                if (!(item.Name != "buyNowMenuItem" && item.Name != "aboutMenuItem" && item.Name != "gotoMenuItem" && item.Name != "gotoMenuItem" && item.Name != "workbookDesignerMenuItem" && item.Name != "workbookExplorerMenuItem" && item.Name != "rangeExplorerMenuItem" && item.Name != "hyperlinkMenuItem"))
                {
                    workbookView1.ContextMenuStrip.Items.Remove(item);
                }
            }
            // After the removals by name, the last remaining item is dropped as well; this needs
            // at least one item left, or RemoveAt throws.
            workbookView1.ContextMenuStrip.Items.RemoveAt(workbookView1.ContextMenuStrip.Items.Count - 1);
            // Translation runs after trimming, so its pass over the menu only touches items that
            // survived.
            Translate();
        }

        #region Viewer Members

        /// <summary>
        /// These capability overrides return a constant true, so each matching operation is offered
        /// whatever workbook is loaded.
        /// </summary>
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

        /// <summary>
        /// Undo and redo report true even before any edit; errors from the command manager are
        /// caught in Undo and Redo and shown as warnings.
        /// </summary>
        public override bool CanUndo
        {
            get
            {
                return true;
            }
        }

        public override bool CanRedo
        {
            get
            {
                return true;
            }
        }

        /// <summary>
        /// Opens the file through the SpreadsheetGear factory and makes it the active workbook,
        /// then raises the undo/redo change so the state is refreshed for the new document. Load
        /// errors are not caught here and reach the caller.
        /// </summary>
        public override void Open(string filePath)
        {
            base.Open(filePath);
            SpreadsheetGear.IWorkbook wb = SpreadsheetGear.Factory.GetWorkbook(filePath);
            workbookView1.ActiveWorkbook = wb;
            OnUndoRedoStateChanged(EventArgs.Empty);
        }

        /// <summary>
        /// Saves through the workbook itself while holding the view lock; an error is shown as a
        /// warning and not rethrown, so the caller cannot tell whether the save succeeded.
        /// </summary>
        public override void Save()
        {
            base.Save();
            workbookView1.GetLock();
            try
            {
                workbookView1.ActiveWorkbook.Save();
            }
            catch (Exception err)
            {
                DevExpress.XtraEditors.XtraMessageBox.Show(err.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally
            {
                workbookView1.ReleaseLock();
            }
        }

        public override void SaveAs()
        {
            base.SaveAs();
            workbookView1.GetLock();
            try
            {
                // The dialog starts at the current path; cancelling leaves both the path and the
                // workbook unchanged.
                saveFileDialog1.FileName = OpenFilePath;
                if (saveFileDialog1.ShowDialog(this) == DialogResult.OK)
                {
                    // The file format comes from the workbook, not from the extension typed in the
                    // dialog.
                    workbookView1.ActiveWorkbook.SaveAs(saveFileDialog1.FileName, workbookView1.ActiveWorkbook.FileFormat);
                    // The stored path and the name-changed notification are updated only after
                    // SaveAs has returned without throwing.
                    OpenFilePath = saveFileDialog1.FileName;
                    OnFileNameChanged(EventArgs.Empty);
                }
            }
            catch (Exception err)
            {
                DevExpress.XtraEditors.XtraMessageBox.Show(err.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally
            {
                workbookView1.ReleaseLock();
            }
        }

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

        public override void Print()
        {
            base.Print();
            // Passing true shows the print dialog; QuickPrint passes false to print without it.
            workbookView1.Print(true);
        }

        public override void QuickPrint()
        {
            workbookView1.Print(false);
        }

        public override void PrintPreview()
        {
            workbookView1.PrintPreview();
        }

        public override bool SupportsCopy
        {
            get
            {
                return true;
            }
        }

        public override bool SupportsPaste
        {
            get
            {
                return true;
            }
        }

        public override void Copy()
        {
            workbookView1.Copy();
        }

        public override void Paste()
        {
            workbookView1.Paste();
        }

        public override bool SupportsFind
        {
            get
            {
                return true;
            }
        }

        /// <summary>
        /// Reuses the control's own find/replace command by clicking its context-menu item; if no
        /// item has that name, nothing happens.
        /// </summary>
        public override void Find()
        {
            foreach (ToolStripItem menuItem in workbookView1.ContextMenuStrip.Items)
            {
                if (menuItem.Name == "findReplaceMenuItem")
                {
                    menuItem.PerformClick();
                }
            }
        }

        #endregion

        private void addSheetBarButtonItem_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            workbookView1.GetLock();
            try
            {
                SpreadsheetGear.IWorkbook workbook = workbookView1.ActiveWorkbook;
                // Worksheets.Add appends the new sheet, and the undo/redo notification follows so
                // the state reflects the change.
                SpreadsheetGear.IWorksheet worksheet = workbook.Worksheets.Add();
                OnUndoRedoStateChanged(EventArgs.Empty);
            }
            catch (Exception exception)
            {
                DevExpress.XtraEditors.XtraMessageBox.Show(exception.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally
            {
                workbookView1.ReleaseLock();
            }
        }

        private void insertSheetBarButtonItem_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            workbookView1.GetLock();
            try
            {
                SpreadsheetGear.IWorkbook workbook = workbookView1.ActiveWorkbook;
                // AddBefore places the new sheet in front of the currently active one.
                SpreadsheetGear.IWorksheet worksheet = workbook.Worksheets.AddBefore(workbookView1.ActiveSheet);
                OnUndoRedoStateChanged(EventArgs.Empty);
            }
            catch (Exception exception)
            {
                DevExpress.XtraEditors.XtraMessageBox.Show(exception.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally
            {
                workbookView1.ReleaseLock();
            }
        }

        private void removeActiveSheetBarButtonItem_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            workbookView1.GetLock();
            try
            {
                workbookView1.ActiveWorkbook.ActiveSheet.Delete();
            }
            catch (Exception exception)
            {
                DevExpress.XtraEditors.XtraMessageBox.Show(exception.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally
            {
                workbookView1.ReleaseLock();
            }
        }

        /// <summary>
        /// Removes sheets from the highest index down and stops once one sheet is left, so the
        /// first sheet always survives. For example, with 4 sheets it deletes indexes 3, 2 and 1;
        /// at i = 0 the count is 1, and the loop breaks.
        /// </summary>
        private void clearSheetsBarButtonItem_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            workbookView1.GetLock();
            try
            {
                for (int i = workbookView1.ActiveWorkbook.Sheets.Count - 1; i >= 0; i--)
                {
                    // The count is checked again on each pass because every delete shrinks the
                    // collection.
                    if (workbookView1.ActiveWorkbook.Sheets.Count <= 1)
                        break;
                    SpreadsheetGear.ISheet item = workbookView1.ActiveWorkbook.Sheets[i];
                    item.Delete();
                }
            }
            catch (Exception exception)
            {
                DevExpress.XtraEditors.XtraMessageBox.Show(exception.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally
            {
                workbookView1.ReleaseLock();
            }
        }

        /// <summary>
        /// Opens SpreadsheetGear's RangeExplorer on the view's workbook set, titled with the
        /// translated caption. Before showing it, the code walks the dialog's control tree by
        /// position and prunes one node. No try block surrounds this, so a failing cast or index
        /// escapes the click handler.
        /// </summary>
        private void editFormattingBarButtonItem_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            SpreadsheetGear.Windows.Forms.RangeExplorer rangeExplorer = new SpreadsheetGear.Windows.Forms.RangeExplorer(workbookView1.ActiveWorkbookSet);
            rangeExplorer.Text = RaltaTec.Localization.Translator.MainInstance.TranslateString("Edit Formatting");
            // The first child control is cast to SplitContainer, and the first control in its left
            // panel is cast to TreeView; both depend on the dialog's layout.
            SplitContainer splitContainer = (SplitContainer)rangeExplorer.Controls[0];

            TreeView treeView = (TreeView)splitContainer.Panel1.Controls[0];
            // Removes the sixth child of the tree's first root node.
            treeView.Nodes[0].Nodes[5].Remove();
            rangeExplorer.ShowDialog(this);
            // The form is disposed explicitly because a form shown with ShowDialog is not disposed
            // on close.
            rangeExplorer.Dispose();
        }

        /// <summary>
        /// Undo and Redo go through the view's active command manager under the lock, and any
        /// exception is shown as a warning.
        /// </summary>
        public override void Undo()
        {
            workbookView1.GetLock();
            try
            {
                workbookView1.ActiveCommandManager.Undo();
            }
            catch (Exception exception)
            {
                DevExpress.XtraEditors.XtraMessageBox.Show(exception.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally
            {
                workbookView1.ReleaseLock();
            }

        }

        public override void Redo()
        {
            workbookView1.GetLock();
            try
            {
                workbookView1.ActiveCommandManager.Redo();
            }
            catch (Exception exception)
            {
                DevExpress.XtraEditors.XtraMessageBox.Show(exception.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally
            {
                workbookView1.ReleaseLock();
            }
        }

        /// <summary>
        /// Pre-fills the dialog with the active sheet's name. An empty entry, even after OK, leaves
        /// the name unchanged, and an exception from setting the name becomes a warning.
        /// </summary>
        private void renameSheetBarButtonItem_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            workbookView1.GetLock();
            try
            {

                using (RenameSheetForm dlg = new RenameSheetForm())
                {
                    dlg.textEdit1.Text = workbookView1.ActiveSheet.Name;
                    if (dlg.ShowDialog() == DialogResult.OK && !string.IsNullOrEmpty(dlg.textEdit1.Text))
                    {
                        workbookView1.ActiveSheet.Name = dlg.textEdit1.Text;
                    }
                }
            }
            catch (Exception exception)
            {
                DevExpress.XtraEditors.XtraMessageBox.Show(exception.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally
            {
                workbookView1.ReleaseLock();
            }
        }

        #region ITranslatable Members

        /// <summary>
        /// Each caption is replaced by its translation, with the current caption as the lookup key.
        /// The context-menu items are then translated in place, and the Opened handler is attached.
        /// </summary>
        public void Translate()
        {
            editFormattingBarButtonItem.Caption = Localization.Translator.MainInstance.TranslateString(editFormattingBarButtonItem.Caption);
            addSheetBarButtonItem.Caption = Localization.Translator.MainInstance.TranslateString(addSheetBarButtonItem.Caption);
            insertSheetBarButtonItem.Caption = Localization.Translator.MainInstance.TranslateString(insertSheetBarButtonItem.Caption);
            renameSheetBarButtonItem.Caption = Localization.Translator.MainInstance.TranslateString(renameSheetBarButtonItem.Caption);
            removeActiveSheetBarButtonItem.Caption = Localization.Translator.MainInstance.TranslateString(removeActiveSheetBarButtonItem.Caption);
            clearSheetsBarButtonItem.Caption = Localization.Translator.MainInstance.TranslateString(clearSheetsBarButtonItem.Caption);

            for (int i = workbookView1.ContextMenuStrip.Items.Count - 1; i >= 0; i--)
            {
                workbookView1.ContextMenuStrip.Items[i].Text = Localization.Translator.MainInstance.TranslateString(workbookView1.ContextMenuStrip.Items[i].Text);
            }
            workbookView1.ContextMenuStrip.Opened += new EventHandler(ContextMenuStrip_Opened);
        }

        /// <summary>
        /// Repeats the same pass over every menu item each time the menu opens, feeding each item's
        /// current text back as the key.
        /// </summary>
        void ContextMenuStrip_Opened(object sender, EventArgs e)
        {
            for (int i = workbookView1.ContextMenuStrip.Items.Count - 1; i >= 0; i--)
            {
                workbookView1.ContextMenuStrip.Items[i].Text = Localization.Translator.MainInstance.TranslateString(workbookView1.ContextMenuStrip.Items[i].Text);
            }
        }
        #endregion
    }
}
