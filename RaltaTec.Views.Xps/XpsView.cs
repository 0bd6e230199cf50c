/*
 * Windows Forms viewer for XPS files that hosts a WPF DocumentViewer inside an ElementHost. Open
 * loads the file read-only, builds the viewer and stores both the package and the viewer in
 * fields. The print, find, zoom and paging overrides each call the base method first and then
 * forward to the viewer, so Open must run before any of them or before Close. The Supports flags
 * report these commands as available.
 */
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.IO;
using System.Windows.Xps.Packaging;
using System.Windows.Forms.Integration;
using System.Windows.Controls;
using System.Windows;

using RaltaTec.Common;

namespace RaltaTec.Views.Xps
{
	/// <summary>
	/// Summary description for XpsView.
	/// </summary>
	[ToolboxItem(false),
    SupportedExtensions("XPS|Open XML Paper Document"),
    ExtensionsGroupName("Open XML Paper")]
	public class XpsView : Viewer
	{

		/// <summary>
		/// Stays null here, so Dispose skips it.
		/// </summary>
		private System.ComponentModel.Container components = null;

        #region Private Objects

        /// <summary>
        /// Set only by Open; the forwarding methods read it through the DocumentViewer property.
        /// </summary>
        private DocumentViewer documentViewer;

        // Open while the viewer shows its pages; closed by Close.
        private XpsDocument xpsDocument;

        #endregion

		/// <summary>
		/// Only designer setup runs here; no viewer exists until Open.
		/// </summary>
		public XpsView():base()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
		}

        private DocumentViewer DocumentViewer
        {
            get
            {
                return documentViewer;
            }
        }

        public override void Open(string filePath)
        {
            base.Open(filePath);
            // Kept in a field because the fixed document sequence is read from this package and
            // Close releases it.
            xpsDocument = new XpsDocument(filePath, FileAccess.Read);
            ElementHost host = new ElementHost();
            DocumentViewer docViewer = new DocumentViewer();
            docViewer.HorizontalAlignment = System.Windows.HorizontalAlignment.Stretch;
            docViewer.VerticalAlignment = VerticalAlignment.Stretch;
            // NaN width and height mean automatic size, so with Stretch alignment the viewer fills
            // the host instead of keeping a fixed size.
            docViewer.Width = double.NaN;
            docViewer.Height = double.NaN;
            docViewer.Document = xpsDocument.GetFixedDocumentSequence();
            host.Child = docViewer;

            documentViewer = docViewer;
            // Looks up the named part in the viewer's control template; this relies on that
            // template having a ScrollViewer of this name whose parent is a Grid.
            ScrollViewer contentHost = docViewer.Template.FindName("PART_ContentHost", docViewer) as ScrollViewer;
            Grid contentHostGrid = contentHost.Parent as Grid;

            // removes left and top black bars
            contentHostGrid.Children[0].Visibility = Visibility.Collapsed;

            ContentControl findToolBarHost = docViewer.Template.FindName("PART_FindToolBarHost", docViewer) as ContentControl;

            // Dock the ElementHost control to fill form and add to controls
            // of Windows Forms control
            host.Dock = DockStyle.Fill;
            // Adding the docked host puts the WPF viewer inside this Windows Forms control.
            this.Controls.Add(host);

        }

        public override void Close()
        {
            base.Close();
            // Releases the package opened by Open.
            xpsDocument.Close();
        }

        public override void Print()
        {
            base.Print();
            // The viewer's own Print shows the print dialog for the loaded document.
            DocumentViewer.Print();
        }

        public override void Find()
        {
            base.Find();
            // Shows the viewer's find toolbar.
            DocumentViewer.Find();
        }

        public override void ZoomIn()
        {
            base.ZoomIn();
            // Moves the viewer one step up its zoom scale; ZoomOut moves one step down.
            DocumentViewer.IncreaseZoom();
        }

        public override void ZoomOut()
        {
            base.ZoomOut();
            DocumentViewer.DecreaseZoom();
        }

        public override void NextPage()
        {
            base.NextPage();
            // Paging methods move within the loaded fixed document sequence.
            DocumentViewer.NextPage();
        }

        public override void FirstPage()
        {
            base.FirstPage();
            DocumentViewer.FirstPage();
        }

        public override void LastPage()
        {
            base.LastPage();
            DocumentViewer.LastPage();
        }

        public override void PreviousPage()
        {
            base.PreviousPage();
            DocumentViewer.PreviousPage();
        }

        /// <summary>
        /// Every Supports flag returns true, matching the overrides that forward to the viewer.
        /// </summary>
        public override bool SupportsPrint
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

        public override bool SupportsPaging
        {
            get
            {
                return true;
            }
        }

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			// Components is disposed only on an explicit Dispose call, not from a finalizer.
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		#region Component Designer generated code

		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.SuspendLayout();
			// 
			// XpsView
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.Name = "XpsView";
			this.ResumeLayout(false);

		}
		#endregion
	}
}
