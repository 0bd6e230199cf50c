// Stand-in for the image editor's effects: each one changes the pixels of the image (or of the
// selected area) with plain arithmetic on 32-bit ARGB values read through System.Drawing.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Runtime.InteropServices;

namespace PaintDotNet.Effects
{
    /// <summary>
    /// Unlike the editor's own effects, which take their settings as a token and render into
    /// surfaces over a list of rectangles of interest, these effects take their settings in their
    /// constructors. They render one rectangle at a time, over arrays of ARGB ints, in a single
    /// pass.
    /// </summary>
    public abstract class Effect
    {
        // Renders the effect into the area of the image; pixels outside it stay as they are.
        internal void Apply(Bitmap image, Rectangle area)
        {
            area.Intersect(new Rectangle(Point.Empty, image.Size));
            int[] src = Pixels.Read(image);
            int[] dst = (int[])src.Clone();
            Render(src, dst, image.Width, image.Height, area);
            Pixels.Write(image, dst);
        }

        internal abstract void Render(int[] src, int[] dst, int width, int height, Rectangle area);
    }

    // An effect that maps each pixel on its own.
    public abstract class PixelEffect : Effect
    {
        internal override void Render(int[] src, int[] dst, int width, int height, Rectangle area)
        {
            for (int y = area.Top; y < area.Bottom; y++)
                for (int x = area.Left; x < area.Right; x++)
                {
                    Color c = Color.FromArgb(src[y * width + x]);
                    dst[y * width + x] = Map(c.A, c.R, c.G, c.B);
                }
        }

        internal abstract int Map(int a, int r, int g, int b);

        internal static int Argb(int a, double r, double g, double b) =>
            (a << 24) | (Pixels.Clamp(r) << 16) | (Pixels.Clamp(g) << 8) | Pixels.Clamp(b);

        internal static double Luma(int r, int g, int b) => r * 0.299 + g * 0.587 + b * 0.114;
    }

    public class InvertEffect : PixelEffect
    {
        internal override int Map(int a, int r, int g, int b) => Argb(a, 255 - r, 255 - g, 255 - b);
    }

    internal class DesaturateEffect : PixelEffect
    {
        internal override int Map(int a, int r, int g, int b)
        {
            double l = Luma(r, g, b);
            return Argb(a, l, l, l);
        }
    }

    internal class SepiaEffect : PixelEffect
    {
        internal override int Map(int a, int r, int g, int b)
        {
            double l = Luma(r, g, b);
            return Argb(a, l * 1.07 + 20, l * 0.95 + 8, l * 0.75);
        }
    }

    // Brightness and contrast each from -100 to 100; 0 and 0 leave the image as it is.
    internal class BrightnessContrastEffect : PixelEffect
    {
        readonly double brightness, contrast;

        public BrightnessContrastEffect(int brightness, int contrast)
        {
            this.brightness = brightness * 255 / 100.0;
            this.contrast = (100 + contrast) / 100.0;
        }

        double Level(int c) => (c - 128) * contrast + 128 + brightness;

        internal override int Map(int a, int r, int g, int b) => Argb(a, Level(r), Level(g), Level(b));
    }

    // Pixels whose red clearly outweighs green and blue take the mean of green and blue as red.
    internal class RedEyeRemoveEffect : PixelEffect
    {
        internal override int Map(int a, int r, int g, int b) =>
            r > 1.5 * g && r > 1.5 * b && r > 60 ? Argb(a, (g + b) / 2.0, g, b) : Argb(a, r, g, b);
    }

    // The mean of the square of pixels around each pixel.
    internal class BlurEffect : Effect
    {
        readonly int radius;

        public BlurEffect(int radius) { this.radius = radius; }

        internal override void Render(int[] src, int[] dst, int width, int height, Rectangle area)
        {
            for (int y = area.Top; y < area.Bottom; y++)
                for (int x = area.Left; x < area.Right; x++)
                {
                    int a = 0, r = 0, g = 0, b = 0, n = 0;
                    for (int dy = -radius; dy <= radius; dy++)
                        for (int dx = -radius; dx <= radius; dx++)
                        {
                            int sx = Math.Min(width - 1, Math.Max(0, x + dx)), sy = Math.Min(height - 1, Math.Max(0, y + dy));
                            int c = src[sy * width + sx];
                            a += (c >> 24) & 255; r += (c >> 16) & 255; g += (c >> 8) & 255; b += c & 255; n++;
                        }
                    dst[y * width + x] = PixelEffect.Argb(a / n, r / (double)n, g / (double)n, b / (double)n);
                }
        }
    }

    // A wide blur laid over the image with a screen blend, which lightens around bright areas.
    internal class GlowEffect : Effect
    {
        internal override void Render(int[] src, int[] dst, int width, int height, Rectangle area)
        {
            int[] blurred = (int[])src.Clone();
            new BlurEffect(4).Render(src, blurred, width, height, area);
            for (int y = area.Top; y < area.Bottom; y++)
                for (int x = area.Left; x < area.Right; x++)
                {
                    int i = y * width + x;
                    Color c = Color.FromArgb(src[i]), s = Color.FromArgb(blurred[i]);
                    dst[i] = PixelEffect.Argb(c.A, Screen(c.R, s.R), Screen(c.G, s.G), Screen(c.B, s.B));
                }
        }

        static double Screen(int a, int b) => 255 - (255 - a) * (255 - b) / 255.0;
    }

    // Dark ink lines where the brightness changes (Sobel edges), over the lightened colours.
    internal class InkSketchEffect : Effect
    {
        internal override void Render(int[] src, int[] dst, int width, int height, Rectangle area)
        {
            Func<int, int, double> l = (x, y) =>
            {
                Color c = Color.FromArgb(src[Math.Min(height - 1, Math.Max(0, y)) * width + Math.Min(width - 1, Math.Max(0, x))]);
                return PixelEffect.Luma(c.R, c.G, c.B);
            };
            for (int y = area.Top; y < area.Bottom; y++)
                for (int x = area.Left; x < area.Right; x++)
                {
                    double gx = l(x + 1, y - 1) + 2 * l(x + 1, y) + l(x + 1, y + 1) - l(x - 1, y - 1) - 2 * l(x - 1, y) - l(x - 1, y + 1);
                    double gy = l(x - 1, y + 1) + 2 * l(x, y + 1) + l(x + 1, y + 1) - l(x - 1, y - 1) - 2 * l(x, y - 1) - l(x + 1, y - 1);
                    double ink = 1 - Math.Min(1, Math.Sqrt(gx * gx + gy * gy) / 255);
                    Color c = Color.FromArgb(src[y * width + x]);
                    dst[y * width + x] = PixelEffect.Argb(c.A, (c.R + 255) / 2.0 * ink, (c.G + 255) / 2.0 * ink, (c.B + 255) / 2.0 * ink);
                }
        }
    }

    internal static class Pixels
    {
        internal static int Clamp(double v) => v < 0 ? 0 : v > 255 ? 255 : (int)Math.Round(v);

        internal static int[] Read(Bitmap image)
        {
            var data = image.LockBits(new Rectangle(Point.Empty, image.Size), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb);
            try
            {
                var pixels = new int[image.Width * image.Height];
                for (int y = 0; y < image.Height; y++)
                    Marshal.Copy(data.Scan0 + y * data.Stride, pixels, y * image.Width, image.Width);
                return pixels;
            }
            finally { image.UnlockBits(data); }
        }

        internal static void Write(Bitmap image, int[] pixels)
        {
            var data = image.LockBits(new Rectangle(Point.Empty, image.Size), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb);
            try
            {
                for (int y = 0; y < image.Height; y++)
                    Marshal.Copy(pixels, y * image.Width, data.Scan0 + y * data.Stride, image.Width);
            }
            finally { image.UnlockBits(data); }
        }
    }
}
