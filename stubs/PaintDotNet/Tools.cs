// Stand-in for the image editor's tools: mouse and keyboard input on the canvas, in image
// coordinates, that selects, draws with the editor's colour, pen width and font, or zooms.
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Text;
using System.Windows.Forms;

namespace PaintDotNet.Tools
{
    public abstract class Tool
    {
        internal MainForm Editor;

        internal virtual void MouseDown(Point p, MouseButtons button) { }
        internal virtual void MouseMove(Point p, MouseButtons button) { }
        internal virtual void MouseUp(Point p, MouseButtons button) { }
        internal virtual void KeyPress(char c) { }
        // Draws what the tool shows over the image (in image coordinates).
        internal virtual void Paint(Graphics g) { }
        internal virtual void Deactivate() { }

        internal static Rectangle Span(Point a, Point b) =>
            Rectangle.FromLTRB(Math.Min(a.X, b.X), Math.Min(a.Y, b.Y), Math.Max(a.X, b.X), Math.Max(a.Y, b.Y));
    }

    // Drags out a shape; the shape is shown while dragging and handed to Finish on release.
    public abstract class DragTool : Tool
    {
        protected Point Start, End;
        protected bool Dragging;

        internal override void MouseDown(Point p, MouseButtons button)
        {
            if (button != MouseButtons.Left) return;
            Start = End = p;
            Dragging = true;
        }

        internal override void MouseMove(Point p, MouseButtons button)
        {
            if (!Dragging) return;
            End = p;
            Editor.Redraw();
        }

        internal override void MouseUp(Point p, MouseButtons button)
        {
            if (!Dragging) return;
            End = p;
            Dragging = false;
            Finish();
            Editor.Redraw();
        }

        internal override void Paint(Graphics g)
        {
            if (Dragging) Preview(g);
        }

        protected abstract void Finish();
        protected abstract void Preview(Graphics g);
    }

    public class RectangleSelectTool : DragTool
    {
        protected virtual bool Ellipse => false;

        /// <summary>
        /// Each finished drag replaces the whole selection here; Paint.NET's selection tools can
        /// also add to, subtract from or intersect the current selection through a selection mode.
        /// </summary>
        protected override void Finish()
        {
            Rectangle r = Span(Start, End);
            if (r.Width < 1 || r.Height < 1) { Editor.SetSelection(null); return; }
            var path = new GraphicsPath();
            if (Ellipse) path.AddEllipse(r); else path.AddRectangle(r);
            Editor.SetSelection(path);
        }

        protected override void Preview(Graphics g)
        {
            using (var pen = new Pen(Color.Black) { DashStyle = DashStyle.Dash })
                if (Ellipse) g.DrawEllipse(pen, Span(Start, End)); else g.DrawRectangle(pen, Span(Start, End));
        }
    }

    public class EllipseSelectTool : RectangleSelectTool
    {
        protected override bool Ellipse => true;
    }

    // Selects the area of like colour around the clicked pixel.
    public class MagicWandTool : Tool
    {
        /// <summary>
        /// The tolerance is a fixed constant in this stub, whereas Paint.NET's magic wand reads it
        /// from the tolerance setting on its toolbar.
        /// </summary>
        const int Tolerance = 32;

        internal override void MouseDown(Point p, MouseButtons button)
        {
            Bitmap image = Editor.Image;
            if (button != MouseButtons.Left || !new Rectangle(Point.Empty, image.Size).Contains(p)) return;
            int w = image.Width, h = image.Height;
            int[] px = Effects.Pixels.Read(image);
            Color seed = Color.FromArgb(px[p.Y * w + p.X]);
            var taken = new bool[w * h];
            var stack = new System.Collections.Generic.Stack<Point>();
            stack.Push(p);
            var path = new GraphicsPath();
            while (stack.Count > 0)
            {
                Point q = stack.Pop();
                if (q.X < 0 || q.Y < 0 || q.X >= w || q.Y >= h || taken[q.Y * w + q.X]) continue;
                Color c = Color.FromArgb(px[q.Y * w + q.X]);
                if (Math.Abs(c.R - seed.R) + Math.Abs(c.G - seed.G) + Math.Abs(c.B - seed.B) + Math.Abs(c.A - seed.A) > Tolerance * 3) continue;
                taken[q.Y * w + q.X] = true;
                stack.Push(new Point(q.X + 1, q.Y)); stack.Push(new Point(q.X - 1, q.Y));
                stack.Push(new Point(q.X, q.Y + 1)); stack.Push(new Point(q.X, q.Y - 1));
            }
            // One rectangle for each run of taken pixels, grown downwards while the rows below repeat it.
            var open = new System.Collections.Generic.Dictionary<int, Rectangle>();
            for (int y = 0; y <= h; y++)
            {
                var next = new System.Collections.Generic.Dictionary<int, Rectangle>();
                for (int x = 0; y < h && x < w; x++)
                {
                    if (!taken[y * w + x]) continue;
                    int start = x;
                    while (x < w && taken[y * w + x]) x++;
                    Rectangle run;
                    int key = start * (w + 1) + x;
                    next[key] = open.TryGetValue(key, out run) ? new Rectangle(run.X, run.Y, run.Width, run.Height + 1) : new Rectangle(start, y, x - start, 1);
                    open.Remove(key);
                }
                foreach (Rectangle done in open.Values) path.AddRectangle(done);
                open = next;
            }
            Editor.SetSelection(path);
        }
    }

    // Draws as the mouse moves with the button held, in the primary colour.
    public class PaintBrushTool : Tool
    {
        Point last;
        bool drawing;

        protected virtual Pen MakePen()
        {
            return new Pen(Editor.EnvironmentPrimaryColor, Editor.EnvironmentPenWidth) { StartCap = LineCap.Round, EndCap = LineCap.Round };
        }

        protected virtual void Setup(Graphics g) { g.SmoothingMode = SmoothingMode.AntiAlias; }

        internal override void MouseDown(Point p, MouseButtons button)
        {
            if (button != MouseButtons.Left) return;
            Editor.BeginChange();
            drawing = true;
            last = p;
            Stroke(p);
        }

        internal override void MouseMove(Point p, MouseButtons button)
        {
            if (drawing) Stroke(p);
        }

        internal override void MouseUp(Point p, MouseButtons button)
        {
            if (!drawing) return;
            Stroke(p);
            drawing = false;
            Editor.EndChange();
        }

        void Stroke(Point p)
        {
            using (Graphics g = Graphics.FromImage(Editor.Image))
            using (Pen pen = MakePen())
            {
                Setup(g);
                if (p == last) g.FillRectangle(pen.Brush, p.X - (pen.Width - 1) / 2, p.Y - (pen.Width - 1) / 2, pen.Width, pen.Width);
                else g.DrawLine(pen, last, p);
            }
            last = p;
            Editor.Redraw();
        }
    }

    public class PencilTool : PaintBrushTool
    {
        protected override Pen MakePen() => new Pen(Editor.EnvironmentPrimaryColor, 1);
        protected override void Setup(Graphics g) { g.SmoothingMode = SmoothingMode.None; }
    }

    // Makes the pixels it passes over transparent.
    public class EraserTool : PaintBrushTool
    {
        protected override Pen MakePen() => new Pen(Color.Transparent, Editor.EnvironmentPenWidth) { StartCap = LineCap.Round, EndCap = LineCap.Round };
        protected override void Setup(Graphics g) { g.CompositingMode = CompositingMode.SourceCopy; }
    }

    // Shapes drawn as outlines with the primary colour and pen width when the drag ends.
    public class LineCurveTool : DragTool
    {
        protected override void Finish()
        {
            Editor.BeginChange();
            using (Graphics g = Graphics.FromImage(Editor.Image)) Draw(g);
            Editor.EndChange();
        }

        protected override void Preview(Graphics g) { Draw(g); }

        void Draw(Graphics g)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            using (var pen = new Pen(Editor.EnvironmentPrimaryColor, Editor.EnvironmentPenWidth))
                DrawShape(g, pen);
        }

        protected virtual void DrawShape(Graphics g, Pen pen) { g.DrawLine(pen, Start, End); }
    }

    public class RectangleTool : LineCurveTool
    {
        protected override void DrawShape(Graphics g, Pen pen) { g.DrawRectangle(pen, Span(Start, End)); }
    }

    public class EllipseTool : LineCurveTool
    {
        protected override void DrawShape(Graphics g, Pen pen) { g.DrawEllipse(pen, Span(Start, End)); }
    }

    // A click places the text; typed characters are drawn there with the editor's font and colour
    // until the next click or another tool.
    public class TextTool : Tool
    {
        readonly StringBuilder text = new StringBuilder();
        Bitmap before;
        Point at;

        internal override void MouseDown(Point p, MouseButtons button)
        {
            Deactivate();
            at = p;
        }

        internal override void KeyPress(char c)
        {
            if (c == '\b') { if (text.Length > 0) text.Length--; }
            else if (c == '\r') text.Append('\n');
            else if (!char.IsControl(c)) text.Append(c);
            else return;
            if (before == null)
            {
                Editor.BeginChange();
                before = new Bitmap(Editor.Image);
            }
            using (Graphics g = Graphics.FromImage(Editor.Image))
            using (Font font = Editor.EnvironmentFont)
            using (var brush = new SolidBrush(Editor.EnvironmentPrimaryColor))
            {
                g.CompositingMode = CompositingMode.SourceCopy;
                g.DrawImageUnscaled(before, 0, 0);
                g.CompositingMode = CompositingMode.SourceOver;
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
                g.DrawString(text.ToString(), font, brush, at);
            }
            Editor.EndChange();
        }

        internal override void Deactivate()
        {
            before?.Dispose();
            before = null;
            text.Clear();
        }
    }

    // A click zooms in; a right click zooms out.
    public class ZoomTool : Tool
    {
        internal override void MouseDown(Point p, MouseButtons button)
        {
            if (button == MouseButtons.Left) Editor.DoZoomIn();
            else if (button == MouseButtons.Right) Editor.DoZoomOut();
        }
    }

    /// <summary>
    /// Ignores all input in this stub, unlike Paint.NET's pan tool, which scrolls the view as the
    /// mouse drags.
    /// </summary>
    public class PanTool : Tool { }

    /// <summary>
    /// Ignores all input in this stub, unlike Paint.NET's colour picker, which sets the primary
    /// colour from the clicked pixel, or the secondary colour with the right button.
    /// </summary>
    public class ColorPickerTool : Tool { }

    /// <summary>
    /// Ignores all input in this stub, unlike Paint.NET's clone stamp, which copies pixels from a
    /// source point chosen with a Ctrl-click.
    /// </summary>
    public class CloneStampTool : Tool { }

    /// <summary>
    /// Ignores all input in this stub, unlike Paint.NET's recolor tool, which replaces pixels close
    /// to the secondary colour with the primary colour.
    /// </summary>
    public class RecolorTool : Tool { }
}
