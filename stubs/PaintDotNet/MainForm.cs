// Stand-in for the image editor's main window as the picture viewer hosts it: one image (no
// layers) shown at a zoom on a canvas, changed by transforms, effects and tools with System.Drawing,
// with an undo history, the clipboard, saving in the format of the extension and printing.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Windows.Forms;
using PaintDotNet.Effects;
using PaintDotNet.Tools;

namespace PaintDotNet
{
    /// <summary>
    /// Unlike the editor's real main window, which builds its own menus, toolbars and docked
    /// windows, this one holds only a scrolling canvas, and every command is a public method that
    /// the host calls.
    /// </summary>
    public class MainForm : Form
    {
        static readonly float[] ZoomLevels = { 0.05f, 0.1f, 0.25f, 0.5f, 0.75f, 1f, 1.5f, 2f, 3f, 4f, 6f, 8f, 12f, 16f, 24f, 32f };
        static readonly string SettingsFile = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "PaintDotNet", "settings.txt");

        readonly List<Bitmap> undo = new List<Bitmap>();
        readonly List<Bitmap> redo = new List<Bitmap>();
        readonly Panel viewport;
        readonly Canvas canvas;
        GraphicsPath selection;
        Tool tool;
        float zoom = 1f;
        FontFamily fontFamily = FontFamily.GenericSansSerif;

        public MainForm()
        {
            Image = new Bitmap(1, 1, PixelFormat.Format32bppArgb);
            viewport = new Panel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = SystemColors.AppWorkspace };
            canvas = new Canvas(this);
            viewport.Controls.Add(canvas);
            Controls.Add(viewport);
            LoadSettings();
        }

        public event EventHandler UpdateUI;

        // The file the image was opened from or last saved as.
        public string FilePath { get; private set; }
        internal Bitmap Image { get; private set; }

        public Color EnvironmentPrimaryColor { get; set; } = Color.Black;
        public float EnvironmentPenWidth { get; set; } = 2f;
        public float EnvironmentFontSize { get; set; } = 12f;
        public FontStyle EnvironmentFontStyle { get; set; } = FontStyle.Regular;

        public FontFamily EnvironmentFontFamily
        {
            get => fontFamily;
            set => fontFamily = value ?? FontFamily.GenericSansSerif;
        }

        // The text tool's font, made from the family, size and style; setting it takes those three.
        public Font EnvironmentFont
        {
            get => new Font(fontFamily, EnvironmentFontSize, fontFamily.IsStyleAvailable(EnvironmentFontStyle) ? EnvironmentFontStyle : FontStyle.Regular);
            set
            {
                fontFamily = value.FontFamily;
                EnvironmentFontSize = value.Size;
                EnvironmentFontStyle = value.Style;
            }
        }

        public bool CanUndo => undo.Count > 0;
        public bool CanRedo => redo.Count > 0;

        // Opens the picture (its first frame), with an empty history.
        public void OP(string filePath)
        {
            // Only formats that System.Drawing can decode open here, so a file in the editor's own
            // layered format, which the real window opens, makes FromStream throw instead.
            Bitmap loaded;
            using (var stream = File.OpenRead(filePath))
            using (var picture = System.Drawing.Image.FromStream(stream))
            {
                loaded = new Bitmap(picture.Width, picture.Height, PixelFormat.Format32bppArgb);
                using (Graphics g = Graphics.FromImage(loaded)) g.DrawImage(picture, 0, 0, picture.Width, picture.Height);
            }
            Image.Dispose();
            Image = loaded;
            FilePath = filePath;
            Clear(undo);
            Clear(redo);
            SetSelection(null);
            EndChange();
        }

        // Records the image as it is now, before a change, in the undo history.
        internal void BeginChange()
        {
            undo.Add(new Bitmap(Image));
            Clear(redo);
        }

        // Shows the changed image and lets the host ask for the undo state again.
        internal void EndChange()
        {
            canvas.Size = new Size(Math.Max(1, (int)(Image.Width * zoom)), Math.Max(1, (int)(Image.Height * zoom)));
            Redraw();
            UpdateUI?.Invoke(this, EventArgs.Empty);
        }

        internal void Redraw() => canvas.Invalidate();

        void Replace(Bitmap changed)
        {
            BeginChange();
            Image.Dispose();
            Image = changed;
            SetSelection(null);
            EndChange();
        }

        void Edit(Action<Bitmap> change)
        {
            BeginChange();
            change(Image);
            EndChange();
        }

        static void Clear(List<Bitmap> history)
        {
            foreach (var b in history) b.Dispose();
            history.Clear();
        }

        internal void SetSelection(GraphicsPath path)
        {
            selection?.Dispose();
            selection = path;
            Redraw();
        }

        // The selected part of the image, or all of it.
        Rectangle Area
        {
            get
            {
                var all = new Rectangle(Point.Empty, Image.Size);
                if (selection == null) return all;
                RectangleF b = selection.GetBounds();
                var r = Rectangle.FromLTRB((int)Math.Floor(b.Left), (int)Math.Floor(b.Top), (int)Math.Ceiling(b.Right), (int)Math.Ceiling(b.Bottom));
                r.Intersect(all);
                return r;
            }
        }

        public void DoUndo() => Step(undo, redo);
        public void DoRedo() => Step(redo, undo);

        void Step(List<Bitmap> from, List<Bitmap> to)
        {
            if (from.Count == 0) return;
            tool?.Deactivate();
            to.Add(Image);
            Image = from[from.Count - 1];
            from.RemoveAt(from.Count - 1);
            SetSelection(null);
            EndChange();
        }

        void Activate(Tool next)
        {
            tool?.Deactivate();
            next.Editor = this;
            tool = next;
            Redraw();
        }

        public void ActivateRectangleSelection() => Activate(new RectangleSelectTool());
        public void ActivateEllipseSelection() => Activate(new EllipseSelectTool());
        public void ActivateMagicWand() => Activate(new MagicWandTool());
        public void ActivatePaintBrush() => Activate(new PaintBrushTool());
        public void ActivatePencil() => Activate(new PencilTool());
        public void ActivateEraser() => Activate(new EraserTool());
        public void ActivateLine() => Activate(new LineCurveTool());
        public void ActivateRectangle() => Activate(new RectangleTool());
        public void ActivateEllipse() => Activate(new EllipseTool());
        public void ActivateText() => Activate(new TextTool());
        public void ActivateZoom() => Activate(new ZoomTool());

        public void DoRotateClockwise() => Transform(true, (x, y, w, h) => new Point(h - 1 - y, x));
        public void DoRotateCounterClockwise() => Transform(true, (x, y, w, h) => new Point(y, w - 1 - x));
        public void FlipHorizontal() => Transform(false, (x, y, w, h) => new Point(w - 1 - x, y));
        public void FlipVertical() => Transform(false, (x, y, w, h) => new Point(x, h - 1 - y));

        // Moves every pixel to the place given for it (libgdiplus' RotateFlip loses some flips).
        void Transform(bool turn, Func<int, int, int, int, Point> to)
        {
            int w = Image.Width, h = Image.Height;
            var changed = turn ? new Bitmap(h, w, PixelFormat.Format32bppArgb) : new Bitmap(w, h, PixelFormat.Format32bppArgb);
            int[] src = Pixels.Read(Image), dst = new int[src.Length];
            for (int y = 0; y < h; y++)
                for (int x = 0; x < w; x++)
                {
                    Point p = to(x, y, w, h);
                    dst[p.Y * changed.Width + p.X] = src[y * w + x];
                }
            Pixels.Write(changed, dst);
            Replace(changed);
        }

        public void CropToSelection()
        {
            Rectangle area = Area;
            if (selection == null || area.Width < 1 || area.Height < 1) return;
            Replace(Image.Clone(area, PixelFormat.Format32bppArgb));
        }

        // Scales the image to the size asked for.
        public void DoResize()
        {
            int[] size = ValuesDialog.Ask(TopLevelControl, "Resize", new[] { "Width:", "Height:" }, new[] { Image.Width, Image.Height }, 1, 20000);
            if (size == null) return;
            var changed = new Bitmap(size[0], size[1], PixelFormat.Format32bppArgb);
            using (Graphics g = Graphics.FromImage(changed))
            {
                g.InterpolationMode = InterpolationMode.HighQualityBicubic;
                g.PixelOffsetMode = PixelOffsetMode.HighQuality;
                g.DrawImage(Image, new Rectangle(Point.Empty, changed.Size));
            }
            Replace(changed);
        }

        // Gives the image the size asked for, keeping it centred; new area is white.
        public void DoCanvasSize()
        {
            int[] size = ValuesDialog.Ask(TopLevelControl, "Canvas Size", new[] { "Width:", "Height:" }, new[] { Image.Width, Image.Height }, 1, 20000);
            if (size == null) return;
            var changed = new Bitmap(size[0], size[1], PixelFormat.Format32bppArgb);
            using (Graphics g = Graphics.FromImage(changed))
            {
                g.Clear(Color.White);
                g.DrawImageUnscaled(Image, (size[0] - Image.Width) / 2, (size[1] - Image.Height) / 2);
            }
            Replace(changed);
        }

        void Apply(Effect effect) => Edit(image => effect.Apply(image, Area));

        public void ApplyDesaturateNoHistory()
        {
            new DesaturateEffect().Apply(Image, new Rectangle(Point.Empty, Image.Size));
            Redraw();
        }

        public void ApplyDesaturate() => Apply(new DesaturateEffect());
        public void ApplyBlur() => Apply(new BlurEffect(2));
        public void ApplyGlow() => Apply(new GlowEffect());
        public void ApplySketch() => Apply(new InkSketchEffect());
        public void ApplySepia() => Apply(new SepiaEffect());
        public void ApplyInvert() => Apply(new InvertEffect());
        public void ApplyRedEyeRemoval() => Apply(new RedEyeRemoveEffect());

        public void ApplyBrightnessContrast()
        {
            int[] values = ValuesDialog.Ask(TopLevelControl, "Brightness / Contrast", new[] { "Brightness:", "Contrast:" }, new[] { 0, 0 }, -100, 100);
            if (values != null) Apply(new BrightnessContrastEffect(values[0], values[1]));
        }

        public void DoZoomIn() => Zoom(Array.FindIndex(ZoomLevels, z => z > zoom));
        public void DoZoomOut() => Zoom(Array.FindLastIndex(ZoomLevels, z => z < zoom));
        public void DoResetZoom() => Zoom(Array.IndexOf(ZoomLevels, 1f));

        void Zoom(int level)
        {
            if (level < 0) return;
            zoom = ZoomLevels[level];
            EndChange();
        }

        // Copies the selected part (or the whole image) to the clipboard, as PNG data (Mono's
        // clipboard keeps no bitmaps).
        public void DoCopy()
        {
            var png = new MemoryStream();
            using (Bitmap part = Image.Clone(Area, PixelFormat.Format32bppArgb))
                part.Save(png, ImageFormat.Png);
            var data = new DataObject();
            data.SetData("PNG", false, png);
            Clipboard.SetDataObject(data, true);
        }

        // Draws the clipboard's image at the top left of the selection (or of the image) and selects it.
        public void DoPaste()
        {
            var png = Clipboard.GetDataObject()?.GetData("PNG") as Stream;
            if (png == null) return;
            var pasted = new Bitmap(png);
            Point at = selection == null ? Point.Empty : Area.Location;
            Edit(image =>
            {
                using (Graphics g = Graphics.FromImage(image)) g.DrawImage(pasted, at.X, at.Y, pasted.Width, pasted.Height);
            });
            var path = new GraphicsPath();
            path.AddRectangle(new Rectangle(at, pasted.Size));
            SetSelection(path);
            pasted.Dispose();
        }

        // Writes the image to the file in the format its extension names; the editor's file stays.
        public void DoSaveSilent(string fileName)
        {
            tool?.Deactivate();
            // An extension missing from the list, such as the editor's own layered format, still
            // gets PNG data under the name given, where the real editor would write its layered
            // format.
            ImageFormat format = FormatOf(fileName) ?? ImageFormat.Png;
            using (var flat = new Bitmap(Image.Width, Image.Height, PixelFormat.Format32bppArgb))
            {
                // Formats without transparency get a white background.
                using (Graphics g = Graphics.FromImage(flat))
                {
                    if (!format.Equals(ImageFormat.Png) && !format.Equals(ImageFormat.Tiff)) g.Clear(Color.White);
                    g.DrawImageUnscaled(Image, 0, 0);
                }
                flat.Save(fileName, format);
            }
        }

        static readonly string[] Formats = { "PNG|*.png", "JPEG|*.jpg;*.jpeg", "GIF|*.gif", "BMP|*.bmp", "TIFF|*.tif;*.tiff" };

        static ImageFormat FormatOf(string fileName)
        {
            switch (Path.GetExtension(fileName).ToLowerInvariant())
            {
                case ".png": return ImageFormat.Png;
                case ".jpg": case ".jpeg": return ImageFormat.Jpeg;
                case ".gif": return ImageFormat.Gif;
                case ".bmp": return ImageFormat.Bmp;
                case ".tif": case ".tiff": return ImageFormat.Tiff;
                default: return null;
            }
        }

        // Asks for a file name and saves there; the image then belongs to that file.
        public bool DoSaveAs()
        {
            using (var dialog = new SaveFileDialog())
            {
                dialog.Filter = string.Join("|", Array.ConvertAll(Formats, f => f.Replace("|", " (" + f.Split('|')[1] + ")|")));
                string ext = Path.GetExtension(FilePath ?? "").ToLowerInvariant();
                dialog.FilterIndex = Math.Max(0, Array.FindIndex(Formats, f => f.Contains("*" + ext + ";") || f.EndsWith("*" + ext))) + 1;
                dialog.FileName = Path.GetFileNameWithoutExtension(FilePath ?? "");
                if (FilePath != null) dialog.InitialDirectory = Path.GetDirectoryName(FilePath);
                if (dialog.ShowDialog(TopLevelControl) != DialogResult.OK) return false;
                string fileName = dialog.FileName;
                if (FormatOf(fileName) == null)
                    fileName += Formats[dialog.FilterIndex - 1].Split('|')[1].Split(';')[0].Substring(1);
                DoSaveSilent(fileName);
                FilePath = fileName;
                return true;
            }
        }

        // Prints the image, as large as fits within the margins, on the printer chosen.
        public void DoPrint()
        {
            using (var document = new PrintDocument { DocumentName = Path.GetFileName(FilePath ?? "") })
            using (var dialog = new PrintDialog { Document = document, UseEXDialog = true })
            {
                document.PrintPage += (s, e) =>
                {
                    Rectangle m = e.MarginBounds;
                    float scale = Math.Min(1f, Math.Min(m.Width / (float)Image.Width, m.Height / (float)Image.Height));
                    e.Graphics.DrawImage(Image, m.Left, m.Top, Image.Width * scale, Image.Height * scale);
                };
                if (dialog.ShowDialog(TopLevelControl) == DialogResult.OK) document.Print();
            }
        }

        // Keeps the colour, pen width and font for the next time.
        public void SaveSettings()
        {
            Directory.CreateDirectory(Path.GetDirectoryName(SettingsFile));
            File.WriteAllLines(SettingsFile, new[]
            {
                EnvironmentPrimaryColor.ToArgb().ToString(CultureInfo.InvariantCulture),
                EnvironmentPenWidth.ToString(CultureInfo.InvariantCulture),
                fontFamily.Name,
                EnvironmentFontSize.ToString(CultureInfo.InvariantCulture),
                ((int)EnvironmentFontStyle).ToString(CultureInfo.InvariantCulture)
            });
        }

        void LoadSettings()
        {
            if (!File.Exists(SettingsFile)) return;
            string[] v = File.ReadAllLines(SettingsFile);
            if (v.Length < 5) return;
            EnvironmentPrimaryColor = Color.FromArgb(int.Parse(v[0], CultureInfo.InvariantCulture));
            EnvironmentPenWidth = float.Parse(v[1], CultureInfo.InvariantCulture);
            fontFamily = new Font(v[2], 10f).FontFamily;
            EnvironmentFontSize = float.Parse(v[3], CultureInfo.InvariantCulture);
            EnvironmentFontStyle = (FontStyle)int.Parse(v[4], CultureInfo.InvariantCulture);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                Clear(undo);
                Clear(redo);
                Image.Dispose();
            }
            base.Dispose(disposing);
        }

        // The image at the zoom, with the selection's outline and what the tool shows over it.
        class Canvas : Control
        {
            readonly MainForm editor;

            public Canvas(MainForm editor)
            {
                this.editor = editor;
                SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.Selectable, true);
                Location = new Point(8, 8);
            }

            Point ToImage(MouseEventArgs e) => new Point((int)Math.Floor(e.X / editor.zoom), (int)Math.Floor(e.Y / editor.zoom));

            protected override void OnMouseDown(MouseEventArgs e)
            {
                base.OnMouseDown(e);
                Focus();
                editor.tool?.MouseDown(ToImage(e), e.Button);
            }

            protected override void OnMouseMove(MouseEventArgs e)
            {
                base.OnMouseMove(e);
                editor.tool?.MouseMove(ToImage(e), e.Button);
            }

            protected override void OnMouseUp(MouseEventArgs e)
            {
                base.OnMouseUp(e);
                editor.tool?.MouseUp(ToImage(e), e.Button);
            }

            protected override void OnKeyPress(KeyPressEventArgs e)
            {
                base.OnKeyPress(e);
                editor.tool?.KeyPress(e.KeyChar);
            }

            protected override bool IsInputKey(Keys keyData) => true;
            protected override bool IsInputChar(char charCode) => true;

            protected override void OnPaint(PaintEventArgs e)
            {
                Graphics g = e.Graphics;
                g.Clear(Color.White);
                g.InterpolationMode = editor.zoom >= 1 ? InterpolationMode.NearestNeighbor : InterpolationMode.HighQualityBicubic;
                g.PixelOffsetMode = PixelOffsetMode.Half;
                g.ScaleTransform(editor.zoom, editor.zoom);
                g.DrawImage(editor.Image, 0, 0, editor.Image.Width, editor.Image.Height);
                g.PixelOffsetMode = PixelOffsetMode.Default;
                if (editor.selection != null)
                    using (var pen = new Pen(Color.Black, 1 / editor.zoom) { DashStyle = DashStyle.Dash })
                        g.DrawPath(pen, editor.selection);
                editor.tool?.Paint(g);
            }
        }
    }

    // Asks for whole numbers, one per named field.
    class ValuesDialog : Form
    {
        readonly NumericUpDown[] fields;

        ValuesDialog(string title, string[] names, int[] values, int min, int max)
        {
            Text = title;
            FormBorderStyle = FormBorderStyle.FixedDialog;
            MaximizeBox = MinimizeBox = ShowInTaskbar = false;
            StartPosition = FormStartPosition.CenterParent;
            ClientSize = new Size(240, 40 + names.Length * 30);
            fields = new NumericUpDown[names.Length];
            for (int i = 0; i < names.Length; i++)
            {
                Controls.Add(new Label { Text = names[i], Location = new Point(10, 14 + i * 30), AutoSize = true });
                fields[i] = new NumericUpDown { Minimum = min, Maximum = max, Value = values[i], Location = new Point(110, 10 + i * 30), Width = 110 };
                Controls.Add(fields[i]);
            }
            var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(60, 10 + names.Length * 30) };
            var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Location = new Point(145, 10 + names.Length * 30) };
            Controls.Add(ok);
            Controls.Add(cancel);
            AcceptButton = ok;
            CancelButton = cancel;
        }

        // The values entered, or null when the dialog is cancelled.
        internal static int[] Ask(IWin32Window owner, string title, string[] names, int[] values, int min, int max)
        {
            using (var dialog = new ValuesDialog(title, names, values, min, max))
                return dialog.ShowDialog(owner) == DialogResult.OK ? Array.ConvertAll(dialog.fields, f => (int)f.Value) : null;
        }
    }
}
