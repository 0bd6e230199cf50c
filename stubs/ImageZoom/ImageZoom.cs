// Stand-in for the ImageZoom picture control: shows an image at a zoom factor, zooms on the mouse
// wheel, fits the image to the control, scrolls by dragging and prints the image.
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace ImageZoom
{
	public class ImageZoom : ScrollableControl
	{
		Image image;
		float zoomFactor = 100;
		Point dragStart;

		public ImageZoom()
		{
			SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.Selectable | ControlStyles.UserPaint, true);
			AutoScroll = true;
			InterpolationMode = InterpolationMode.Default;
			RasterResolution = 96;
		}

		public Image Image
		{
			get { return image; }
			set
			{
				image = value;
				UpdateScrollSize();
			}
		}

		/// <summary>The zoom in percent of the image's own size.</summary>
		public float ZoomFactor
		{
			get { return zoomFactor; }
			set
			{
				zoomFactor = Math.Max(1, Math.Min(3200, value));
				UpdateScrollSize();
			}
		}

		/// <summary>Space kept free around the image.</summary>
		public int InnerMargin { get; set; }

		public InterpolationMode InterpolationMode { get; set; }

		/// <summary>Whether the control offers its own context menu; the stand-in has none.</summary>
		public bool MenuEnabled { get; set; }

		/// <summary>Whether the image turns by keys; kept for the callers, the stand-in does not turn it.</summary>
		public bool QuickRotate { get; set; }

		/// <summary>Whether dragging with the left button scrolls the image.</summary>
		public bool QuickScroll { get; set; }

		/// <summary>Whether the mouse wheel zooms.</summary>
		public bool QuickZoom { get; set; }

		/// <summary>Dots per inch of the image when printed at its own size.</summary>
		public int RasterResolution { get; set; }

		public void LoadImage(Image image)
		{
			Image = image;
		}

		/// <summary>Zooms so that the whole image fits the control.</summary>
		public void ZoomToCurrentPage()
		{
			if (image == null)
				return;
			Size room = ClientSize - new Size(2 * InnerMargin, 2 * InnerMargin);
			ZoomFactor = 100f * Math.Min((float)room.Width / image.Width, (float)room.Height / image.Height);
		}

		/// <summary>Shows the print dialog and prints the image, fitted to the page or at its own size.</summary>
		public void PrintShowDialog(bool fitToPage)
		{
			if (image == null)
				return;
			using (PrintDocument document = new PrintDocument())
			using (PrintDialog dialog = new PrintDialog { Document = document, UseEXDialog = true })
			{
				document.PrintPage += (sender, e) =>
				{
					RectangleF bounds = e.MarginBounds;
					SizeF size = new SizeF(image.Width * 100f / RasterResolution, image.Height * 100f / RasterResolution);
					float scale = fitToPage ? Math.Min(bounds.Width / size.Width, bounds.Height / size.Height) : 1;
					e.Graphics.DrawImage(image, bounds.X, bounds.Y, size.Width * scale, size.Height * scale);
				};
				if (dialog.ShowDialog(FindForm()) == DialogResult.OK)
					document.Print();
			}
		}

		Size ZoomedSize
		{
			get { return new Size((int)(image.Width * zoomFactor / 100), (int)(image.Height * zoomFactor / 100)); }
		}

		void UpdateScrollSize()
		{
			AutoScrollMinSize = image == null ? Size.Empty : ZoomedSize + new Size(2 * InnerMargin, 2 * InnerMargin);
			Invalidate();
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
			if (image == null)
				return;
			Size size = ZoomedSize;
			// A smaller image stands in the middle; a bigger one moves with the scroll bars.
			int x = Math.Max(InnerMargin, (ClientSize.Width - size.Width) / 2) + AutoScrollPosition.X;
			int y = Math.Max(InnerMargin, (ClientSize.Height - size.Height) / 2) + AutoScrollPosition.Y;
			e.Graphics.InterpolationMode = InterpolationMode;
			e.Graphics.DrawImage(image, new Rectangle(x, y, size.Width, size.Height));
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			Focus();
			dragStart = e.Location;
			base.OnMouseDown(e);
		}

		protected override void OnMouseMove(MouseEventArgs e)
		{
			if (QuickScroll && e.Button == MouseButtons.Left)
			{
				AutoScrollPosition = new Point(dragStart.X - e.X - AutoScrollPosition.X, dragStart.Y - e.Y - AutoScrollPosition.Y);
				dragStart = e.Location;
				Invalidate();
			}
			base.OnMouseMove(e);
		}

		protected override void OnMouseWheel(MouseEventArgs e)
		{
			if (!QuickZoom)
			{
				base.OnMouseWheel(e);
				return;
			}
			ZoomFactor *= e.Delta > 0 ? 1.25f : 0.8f;
		}
	}
}
