// Stand-ins for RoundedRectangles.RoundedRectangle (a rounded-rectangle path) and
// Dzimchuk.PVP.Util.FileAssociator (shell notification; there is no shell to notify here).
using System;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace RoundedRectangles
{
	public abstract class RoundedRectangle
	{
		[Flags]
		public enum RectangleCorners { None = 0, TopLeft = 1, TopRight = 2, BottomLeft = 4, BottomRight = 8, All = TopLeft | TopRight | BottomLeft | BottomRight }

		/// <summary>A closed path along the rectangle whose chosen corners are arcs of the given radius.</summary>
		public static GraphicsPath Create(Rectangle rect, int radius, RectangleCorners corners)
		{
			int d = radius * 2;
			var path = new GraphicsPath();
			Corner(path, corners, RectangleCorners.TopLeft, new Rectangle(rect.Left, rect.Top, d, d), 180, rect.Left, rect.Top);
			Corner(path, corners, RectangleCorners.TopRight, new Rectangle(rect.Right - d, rect.Top, d, d), 270, rect.Right, rect.Top);
			Corner(path, corners, RectangleCorners.BottomRight, new Rectangle(rect.Right - d, rect.Bottom - d, d, d), 0, rect.Right, rect.Bottom);
			Corner(path, corners, RectangleCorners.BottomLeft, new Rectangle(rect.Left, rect.Bottom - d, d, d), 90, rect.Left, rect.Bottom);
			path.CloseFigure();
			return path;
		}

		static void Corner(GraphicsPath path, RectangleCorners corners, RectangleCorners corner, Rectangle arc, float start, int x, int y)
		{
			if ((corners & corner) != 0 && arc.Width > 0)
				path.AddArc(arc, start, 90);
			else
				path.AddLine(x, y, x, y);
		}
	}
}

namespace Dzimchuk.PVP.Util
{
	public static class FileAssociator
	{
		/// <summary>Tells the shell that file associations changed; no shell runs here, so it only logs.</summary>
		public static void NotifyShell()
		{
			Console.WriteLine("File associations changed.");
		}
	}
}
