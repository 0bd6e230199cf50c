/*
 * Hosts an embedded paint editor form (MainForm) inside panel1 and passes the viewer's commands to
 * it: copy, paste, zoom, save, print, undo/redo and upload, plus every toolbar button and editor.
 * Open must run first, because it creates paintForm, fills the toolbar editors from the editor's
 * current color, font and pen width, hands over the file and, under a demo license, desaturates
 * the picture. After that, the toolbar editors push each new value back into the editor's
 * Environment properties, and PictureView_Resize keeps the editor the size of panel1. RotateImage
 * is a self-contained GDI+ helper that works on an Image directly.
 */
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors.Repository;
using RaltaTec.Common;
using RaltaTec.Facebook;
using RaltaTec.Licensing;
using RaltaTec.Views.Properties;
using PaintDotNet;
using DevExpress.XtraBars.Ribbon;
using DevExpress.XtraEditors;
using InvertEffect = PaintDotNet.Effects.InvertEffect;
using PencilTool = PaintDotNet.Tools.PencilTool;
using PaintBrushTool = PaintDotNet.Tools.PaintBrushTool;
using EraserTool = PaintDotNet.Tools.EraserTool;
using LineCurveTool = PaintDotNet.Tools.LineCurveTool;
using RectangleTool = PaintDotNet.Tools.RectangleTool;
using EllipseTool = PaintDotNet.Tools.EllipseTool;
using MagicWandTool = PaintDotNet.Tools.MagicWandTool;
using RectangleSelectTool = PaintDotNet.Tools.RectangleSelectTool;
using PanTool = PaintDotNet.Tools.PanTool;
using ZoomTool = PaintDotNet.Tools.ZoomTool;
using DevExpress.XtraGrid;
using ColorPickerTool = PaintDotNet.Tools.ColorPickerTool;
using CloneStampTool = PaintDotNet.Tools.CloneStampTool;
using RecolorTool = PaintDotNet.Tools.RecolorTool;
using RaltaTec.Localization;

namespace RaltaTec.Views.Picture
{
    [ExtensionsGroupName("Pictures")]
    [SupportedExtensions(new[] { "JPEG|Joint Photographic Experts Group Image", "JPG|Joint Photographic Experts Group Image", "PNG|Portable Network Graphics Image", "GIF|Graphics Interchange Format Image", "BMP|Bitmap Image", "TIFF|Tagged Image File Format", "TIF|Tagged Image File Format" })]
    [System.ComponentModel.ToolboxItem(false)]
    public partial class PictureView : Viewer, ITranslatable
    {
        // Names the extended mouse buttons that a mouse_event X-button call identifies through its
        // dwData argument.
        public enum MouseEventDataXButtons : uint
        {
            XBUTTON1 = 0x0001,
            XBUTTON2 = 0x0002
        }

        // Bits for mouse_event's dwFlags; with [Flags] they can be OR-ed, so LEFTDOWN | LEFTUP
        // describes a press and release in one value.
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

        // Holds the user32 mouse_event import, which synthesizes mouse motion, button and wheel
        // input at the system level.
        private static class NativeMethods
        {
            [System.Runtime.InteropServices.DllImport("user32")]
            public static extern void mouse_event(
                uint dwFlags, // motion and click options 
                uint dx, // horizontal position or change 
                uint dy, // vertical position or change 
                int dwData, // wheel movement 
                UIntPtr dwExtraInfo // application-defined information 
                );
        }
        // Stays null until Open assigns it. Every command method and handler below dereferences it
        // without a check, so they all require Open to have run; only PictureView_Resize tests for
        // null.
        MainForm paintForm;

        public PictureView()
        {
            // Translate must follow InitializeComponent, because it reads the captions the
            // designer code sets and uses them as lookup keys.
            InitializeComponent();
            ((ITranslatable)this).Translate();   
        }
        // Each caption is replaced by the translation of its own current text. The designer's
        // English captions therefore have to be in place when this runs, and items left out here
        // keep their designer caption.
        void ITranslatable.Translate()
        {
             this.cropBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.cropBarButtonItem.Caption);
             this.imageSizeBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.imageSizeBarButtonItem.Caption);
             this.desaturateBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.desaturateBarButtonItem.Caption);
             this.blurBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.blurBarButtonItem.Caption);
             this.glowBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.glowBarButtonItem.Caption);
             this.inkSketchBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.inkSketchBarButtonItem.Caption);
             this.sepiaBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.sepiaBarButtonItem.Caption);
             this.redEyeRemovalBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.redEyeRemovalBarButtonItem.Caption);
             this.invertColorsBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.invertColorsBarButtonItem.Caption);
             this.brightnessAndContrastBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.brightnessAndContrastBarButtonItem.Caption);
             this.flipHorizontalBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.flipHorizontalBarButtonItem.Caption);
             this.flipVerticalBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.flipVerticalBarButtonItem.Caption);
             this.canvasSizeBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.canvasSizeBarButtonItem.Caption);
             this.rotateCWBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.rotateCWBarButtonItem.Caption);
             this.rotateCCWBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.rotateCCWBarButtonItem.Caption);
             this.rectangleSelectBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.rectangleSelectBarButtonItem.Caption);
             this.ellipseSelectBarButtonItem.Caption =Translator.MainInstance.TranslateString(this.ellipseSelectBarButtonItem.Caption);
             this.magicWandBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.magicWandBarButtonItem.Caption);
             this.brushBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.brushBarButtonItem.Caption);
             this.pencilBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.pencilBarButtonItem.Caption);
             this.eraserBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.eraserBarButtonItem.Caption);
             this.lineBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.lineBarButtonItem.Caption);
             this.rectangleBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.rectangleBarButtonItem.Caption);
             this.ellipseBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.ellipseBarButtonItem.Caption);
             this.textBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.textBarButtonItem.Caption);
             this.zoomBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.zoomBarButtonItem.Caption);
             this.brushWidthBarStaticItem.Caption = Translator.MainInstance.TranslateString(this.brushWidthBarStaticItem.Caption);
             this.colorBarStaticItem.Caption = Translator.MainInstance.TranslateString(this.colorBarStaticItem.Caption);
             this.rotateClockwisebarButtonItem.Caption = Translator.MainInstance.TranslateString(this.rotateClockwisebarButtonItem.Caption);
             this.rotateCounterClockwiseBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.rotateCounterClockwiseBarButtonItem.Caption);
             this.resizeBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.resizeBarButtonItem.Caption);
             this.toggleBoldBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.toggleBoldBarButtonItem.Caption);
             this.toggleItalicBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.toggleItalicBarButtonItem.Caption);
             this.toggleUnderlineBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.toggleUnderlineBarButtonItem.Caption);
             this.toggleStrikethroughBarButtonItem.Caption = Translator.MainInstance.TranslateString(this.toggleStrikethroughBarButtonItem.Caption);
             this.brushWidthBarEditItem.Caption = Translator.MainInstance.TranslateString(this.brushWidthBarEditItem.Caption);
             this.colorBarEditItem.Caption = Translator.MainInstance.TranslateString(this.colorBarEditItem.Caption);
             this.fontBarEditItem.Caption = Translator.MainInstance.TranslateString(this.fontBarEditItem.Caption);
             this.fontSizeBarEditItem.Caption = Translator.MainInstance.TranslateString(this.fontSizeBarEditItem.Caption);
        }
        public override bool SupportsFacebook
        {
            get
            {
                // Path.GetExtension keeps the leading dot, e.g. ".png" for a file named cat.png,
                // and the uploader decides support from that string alone.
                return FacebookUploader.IsExtensionUploadSupported(Path.GetExtension(this.OpenFilePath));
            }
        }
        private void Form1_FormClosing(object sender, FormClosingEventArgs e)
        {
            // Persists the embedded editor's settings when a closing event is routed here.
            paintForm.SaveSettings();
        }

        private void PictureView_Resize(object sender, EventArgs e)
        {
            // The check covers resizes that arrive before Open has created the editor; afterwards
            // the editor is sized to the panel that contains it.
            if (paintForm != null)
            { paintForm.Size = panel1.Size; }
        }

        // Saves the editor's settings before closing it, and only then saves the application's own
        // Settings.
        public override void Close()
        {
            this.paintForm.SaveSettings();
            this.paintForm.Close();
            Settings.Default.Save();
        }
        // These capability flags are constant true, so each of these commands is offered for every
        // picture, whatever its format or license.
        public override bool SupportsCopy
        {
            get { return true; }
        }

        public override bool SupportsPaste
        {
            get { return true; }
        }

        public override bool SupportsPrint
        {
            get { return true; }
        }

        public override bool SupportsZoom
        {
            get { return true; }
        }

        public override bool SupportsSave
        {
            get { return true; }
        }

        public override bool SupportsSaveAs
        {
            get { return true; }
        }

        // The demo texts describe the black-and-white restriction that Open applies through
        // ApplyDesaturateNoHistory under a demo license.
        public override string DemoBarText
        {
            get
            {
                return "You are using the DEMO version of RaltaTec - please register now to view full color pictures.";
            }
        }

        public override string NagScreenTitle
        {
            get
            {
                return "Register Now To View Full Color Pictures";
            }
        }

        public override string NagScreenBody
        {
            get
            {
                return "You are using the DEMO version of RaltaTec, which restricts the viewing of image files to black and white colors only. Registering your copy of RaltaTec will enable you to view your pictures in full color, including unrestricted viewing, printing, and saving of over 150+ file types (file extensions).";

            }
        }
        private void OnUpdateUI(object sender, EventArgs e)
        {
            // Relays the editor's UpdateUI event as the viewer's undo/redo state change, so
            // listeners can re-read CanUndo and CanRedo.
            OnUndoRedoStateChanged(EventArgs.Empty);

        }
        public override void Open(string filePath)
        {
            // Records the path first, so properties such as SupportsFacebook and UploadToFacebook
            // see it.
            this.OpenFilePath = filePath;
            MainForm form = new MainForm();
            this.paintForm = form;
            // A Form can only be added to another control's Controls collection when TopLevel is
            // false; WinForms throws otherwise when the panel adds it below.
            form.TopLevel = false;
            form.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            // Starts on rectangle selection, matching the designer's Down = true on the Rectangle
            // Select button.
            paintForm.ActivateRectangleSelection();
            paintForm.UpdateUI += OnUpdateUI;
           
            paintForm.Visible = true;
            paintForm.Dock = DockStyle.Fill;
            // The toolbar editors are filled from the editor's environment instead of keeping the
            // designer defaults (Black, Arial, 24, pen width 10), so buttons and editor agree from
            // the start.
            colorBarEditItem.EditValue = paintForm.EnvironmentPrimaryColor;
            fontBarEditItem.EditValue = paintForm.EnvironmentFontFamily.Name;
            fontSizeBarEditItem.EditValue = paintForm.EnvironmentFont.Size;
            // Each toggle is pressed only if its flag is set in the style; e.g. Bold | Italic
            // presses Bold and Italic and leaves Underline and Strikethrough up.
            toggleBoldBarButtonItem.Down = ((paintForm.EnvironmentFontStyle & FontStyle.Bold) == FontStyle.Bold);
            toggleItalicBarButtonItem.Down = ((paintForm.EnvironmentFontStyle & FontStyle.Italic) == FontStyle.Italic);
            toggleUnderlineBarButtonItem.Down = ((paintForm.EnvironmentFontStyle & FontStyle.Underline) == FontStyle.Underline);
            toggleStrikethroughBarButtonItem.Down = ((paintForm.EnvironmentFontStyle & FontStyle.Strikeout) == FontStyle.Strikeout);
            brushWidthBarEditItem.EditValue = paintForm.EnvironmentPenWidth;
            // The file path reaches the editor through OP only after the toolbars are filled from
            // its environment.
            paintForm.OP(filePath);
            // Under a demo license the picture is desaturated right after OP, through the
            // NoHistory variant rather than the ApplyDesaturate the toolbar button calls.
            if (LicenseManager.CurrentLicense == LicenseType.Demo)
            {
                paintForm.ApplyDesaturateNoHistory();
            }
            // The editor joins panel1 last, once it is configured and holds the file.
            this.panel1.Controls.Add(this.paintForm);
        }

        public override void Copy()
        {
            paintForm.DoCopy();
        }

        public override void Paste()
        {
            paintForm.DoPaste();
        }
        public override void ZoomIn()
        {
            // ZoomIn and ZoomOut run the base behavior before the editor's zoom, while ZoomReset
            // calls only the editor.
            base.ZoomIn();
            paintForm.DoZoomIn();
        }
        public override void ZoomOut()
        {
            base.ZoomOut();
            paintForm.DoZoomOut();
        }
        public override void ZoomReset()
        {
            paintForm.DoResetZoom();
        }


        public override void Save()
        {
            // Writes to the editor's own FilePath without a dialog; OpenFilePath and the file-name
            // event are left untouched.
            paintForm.DoSaveSilent(paintForm.FilePath);
        }
        public override void SaveAs()
        {
            // Only a save that DoSaveAs reports as done adopts the editor's new FilePath and
            // raises FileNameChanged; a cancelled dialog leaves the viewer's path as it was.
            bool isSaved = paintForm.DoSaveAs();
            if (isSaved)
            {
                OpenFilePath = paintForm.FilePath;
                OnFileNameChanged(EventArgs.Empty);
            }
        }
        public override void Print()
        {
            paintForm.DoPrint();
        }

        public override void UploadToFacebook()
        {
            // The temp name keeps the file name and swaps in a .jpg extension, e.g.
            // C:\pics\cat.png becomes cat.jpg inside the temp folder.
            String tempFileName = Path.Combine(Globals.GetFvpTempPath(), Path.GetFileName(Path.ChangeExtension(this.OpenFilePath, ".jpg")));
            paintForm.DoSaveSilent(tempFileName);
            FacebookUploader.UploadFiles(new[] { tempFileName }, this);
            // The temporary copy is removed once UploadFiles returns.
            File.Delete(tempFileName);
        } 


        // Returns a new bitmap just large enough to hold image turned by angle degrees. It works
        // out the rotated bounding box, then draws the source as a parallelogram with the
        // three-point DrawImage overload. The caller owns and must dispose the result.
        private static Bitmap RotateImage(Image image, double angle, bool highDetail)
        {
            if (image == null)
                throw new ArgumentNullException("image");

            double w1 = image.Width; double h1 = image.Height;

            // A quarter turn; the four quadrants of boxAngle pick which formulas and corner points
            // apply.
            const double pi2 = Math.PI / 2.0;
            double oldBoxAngle = angle * Math.PI / 180.0;
            double boxAngle = oldBoxAngle;

            // Negative angles are lifted by whole turns, so -90° becomes 3π/2 (270°).
            while (boxAngle < 0.0)
                boxAngle += Math.PI * 2;

            double x0, x1, x2, x3;
            // The second branch swaps the roles of sine and cosine, so that in every quadrant
            // newWidth = x0 + x3 and newHeight = x1 + x2. For a 100×50 image at 90°, x0 = 50, x1 =
            // 100 and x2 = x3 ≈ 0, giving 50×100.
            if ((boxAngle >= 0 && boxAngle < pi2) || (boxAngle >= Math.PI && boxAngle < Math.PI + pi2))
            {
                x0 = Math.Abs(Math.Cos(boxAngle)) * w1;
                x1 = Math.Abs(Math.Cos(boxAngle)) * h1;
                x2 = Math.Abs(Math.Sin(boxAngle)) * w1;
                x3 = Math.Abs(Math.Sin(boxAngle)) * h1;
            }
            else
            {
                x0 = Math.Abs(Math.Sin(boxAngle)) * h1;
                x1 = Math.Abs(Math.Sin(boxAngle)) * w1;
                x2 = Math.Abs(Math.Cos(boxAngle)) * h1;
                x3 = Math.Abs(Math.Cos(boxAngle)) * w1;
            }
            double newWidth = x0 + x3;
            double newHeight = x1 + x2;
            // Truncation drops the fraction. At 30° a 100×50 image needs 86.6 + 25 = 111.6 by 43.3
            // + 50 = 93.3, so the bitmap is 111×93, while the drawing below still uses the
            // unrounded sizes.
            int newWidthInt = (int)newWidth;
            int newHeightInt = (int)newHeight;

            // The Bitmap(int, int) constructor creates a 32bpp ARGB surface that starts
            // transparent, so the corners the rotated picture leaves uncovered stay transparent.
            Bitmap result = new Bitmap(newWidthInt, newHeightInt);
            using (Graphics g = Graphics.FromImage(result))
            {
                // highDetail trades speed for bicubic resampling and anti-aliased edges; otherwise
                // low-quality interpolation is used.
                g.PixelOffsetMode = System.Drawing.Drawing2D.PixelOffsetMode.HighQuality;
                if (highDetail)
                {
                    g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality;
                    g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic;
                }
                else
                {
                    g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.None;
                    g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.Low;
                }

                // Each point array gives where the source's upper-left, upper-right and lower-left
                // corners land. At 30° on 100×50 they are (25, 0), (111.6, 50) and (0, 43.3): the
                // top edge runs along (cos, sin)·100, which turns the picture clockwise on screen,
                // where y points down.
                if (boxAngle >= 0 && boxAngle < pi2)
                {
                    g.DrawImage(image, new PointF[] {
						new PointF((float)x3,0.0f),
						new PointF((float)newWidth,(float)x2),
						new PointF(0.0f,(float)x1)
					});
                }
                else if (boxAngle >= pi2 && boxAngle < Math.PI)
                {
                    g.DrawImage(image, new PointF[] {
						new PointF((float)newWidth,(float)x2),
						new PointF((float)x0,(float)newHeight),
						new PointF((float)x3,0.0f),
					});
                }
                else if (boxAngle >= Math.PI && boxAngle < Math.PI + pi2)
                {
                    g.DrawImage(image, new PointF[] {
						new PointF((float)x0,(float)newHeight),
						new PointF(0.0f,(float)x1),
						new PointF((float)newWidth,(float)x2),
					});
                }
                else
                {
                    g.DrawImage(image, new PointF[] {
						new PointF(0.0f,(float)x1),
						new PointF((float)x3,0.0f),
						new PointF((float)x0,(float)newHeight),
					});
                }
            }
            return result;
        }

        

        private void rotateClockwisebarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
        }

        private void rotateCounterClockwiseBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
        }

        private void resizeBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The nag screen is suppressed only for the length of DoResize, unlike
            // sizeBarButtonItem_ItemClick, which calls DoResize without touching the flag.
            LicenseManager.SuppressNagScreen = true;
            paintForm.DoResize();
            LicenseManager.SuppressNagScreen = false;
        }

        private void cropBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
        }

        // Each effect button passes straight to one editor call; the designer wires each button to
        // its matching handler.
        private void desaturateBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ApplyDesaturate();
        }

        private void blurBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ApplyBlur();
        }

        private void glowBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ApplyGlow();
        }

        private void inkSketchBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ApplySketch();
        }

        private void sepiaBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ApplySepia();
        }

        private void invertColorsBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ApplyInvert();
        }

        private void brightnessAndContrastBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ApplyBrightnessContrast();
        }
        public override void Undo()
        {
            // Undo, Redo, CanUndo and CanRedo read and act on the editor's own history; the viewer
            // keeps no state of its own for them.
            paintForm.DoUndo();
        }
        public override void Redo()
        {
            paintForm.DoRedo();
        }
        public override bool CanUndo
        {
            get
            {
                return paintForm.CanUndo;
            }
        }

        public override bool CanRedo
        {
            get
            {
                return paintForm.CanRedo;
            }
        }

        // The tool buttons share GroupIndex 1 with the Check style, so pressing one releases the
        // others, and each handler switches the editor to the matching tool.
        private void pencilBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ActivatePencil();
        }

        private void brushBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ActivatePaintBrush();
        }

        private void eraserBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ActivateEraser();
        }

        private void lineBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ActivateLine();
        }

        // The designer wires the Rectangle button here.
        private void shapeBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ActivateRectangle();
        }

        private void ellipseBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ActivateEllipse();
        }

        private void magicWandBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ActivateMagicWand();
        }

        // Wired to the Rectangle Select button; this is also the tool Open activates.
        private void selectionBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ActivateRectangleSelection();
        }

        private void textBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ActivateText();
        }

        private void flipHorizontalBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.FlipHorizontal();
        }

        private void flipVerticalBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.FlipVertical();
        }

        private void canvasSizeBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.DoCanvasSize();
        }

        // The designer wires the Image Size button to this handler.
        private void sizeBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.DoResize();
        }

        // The Crop to Selection button is wired to this handler rather than to
        // cropBarButtonItem_ItemClick.
        private void cropBarButtonItem_ItemClick_1(object sender, ItemClickEventArgs e)
        {
            paintForm.CropToSelection();
        }

        private void colorBarEditItem_EditValueChanged(object sender, EventArgs e)
        {
        }

        private void zoomBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.ActivateZoom();
        }

        private void rotateCWBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Each rotate button on the main bar turns the picture through one editor call.
            paintForm.DoRotateClockwise();
        }

        private void rotateCCWBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.DoRotateCounterClockwise();
        }

        // Enables each style toggle only if the current family has that face. A family without an
        // italic face, for example, disables Italic, while the toggle's Down state is left as it
        // is.
        private void  SetAvailableFontStyleOptions()
        {
            toggleBoldBarButtonItem.Enabled = paintForm.EnvironmentFontFamily.IsStyleAvailable(FontStyle.Bold);
            toggleItalicBarButtonItem.Enabled = paintForm.EnvironmentFontFamily.IsStyleAvailable(FontStyle.Italic);
            toggleUnderlineBarButtonItem.Enabled = paintForm.EnvironmentFontFamily.IsStyleAvailable(FontStyle.Underline);
            toggleStrikethroughBarButtonItem.Enabled = paintForm.EnvironmentFontFamily.IsStyleAvailable(FontStyle.Strikeout);
        }
        // EditValueChanging fires with the proposed value in e.NewValue, before the editor commits
        // it.
        private void repositoryItemFontEdit1_EditValueChanging(object sender, DevExpress.XtraEditors.Controls.ChangingEventArgs e)
        {
            // A temporary Font, disposed at once, turns the chosen family name into a FontFamily
            // at the current size; GDI+ substitutes a default family for a name it cannot find.
            using (Font font = new Font((string)e.NewValue, paintForm.EnvironmentFontSize))
                paintForm.EnvironmentFontFamily = font.FontFamily;
            // The self-assignment, repeated in each font handler, runs the EnvironmentFont setter
            // again after one part of the font (family, size or style) has changed.
            paintForm.EnvironmentFont = paintForm.EnvironmentFont;
            SetAvailableFontStyleOptions();
        }

        private void fontSizeRepositoryItemComboBox_EditValueChanging(object sender, DevExpress.XtraEditors.Controls.ChangingEventArgs e)
        {
            // The combo box accepts free text of up to 4 characters: text that is no whole number
            // above zero, such as an emptied box, leaves the size as it is.
            int size;
            // Open seeds this editor with a float size, so 24 arrives as "24" and parses, while
            // 10.5 or "1.5" fails int.TryParse and keeps the old size.
            if (!int.TryParse(Convert.ToString(e.NewValue), out size) || size <= 0) return;
            paintForm.EnvironmentFontSize = size;
            paintForm.EnvironmentFont = paintForm.EnvironmentFont;
        }

        private void repositoryItemColorEdit1_EditValueChanging(object sender, DevExpress.XtraEditors.Controls.ChangingEventArgs e)
        {
            // Unboxing requires a Color in NewValue; a null value would throw here.
            Color value = (Color)e.NewValue;
            paintForm.EnvironmentPrimaryColor = value;
        }


        private void repositoryItemSpinEdit1_EditValueChanging(object sender, DevExpress.XtraEditors.Controls.ChangingEventArgs e)
        {
            // The spin edit's whole-number mask yields values such as 12, which Convert.ToSingle
            // turns into 12f; Convert.ToSingle maps a null object to 0.
            float value = Convert.ToSingle(e.NewValue);
            paintForm.EnvironmentPenWidth = value;
        }

        private void toggleBoldBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            // XOR flips just this flag: Bold | Italic becomes Italic, and Italic becomes Bold |
            // Italic. The Check-style button flips its own Down state separately, and Open makes
            // the two start in step.
            paintForm.EnvironmentFontStyle ^= FontStyle.Bold;
            paintForm.EnvironmentFont = paintForm.EnvironmentFont;
        }
        private void toggleItalicBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.EnvironmentFontStyle ^= FontStyle.Italic;
            paintForm.EnvironmentFont = paintForm.EnvironmentFont;
        }

        private void toggleUnderlineBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.EnvironmentFontStyle ^= FontStyle.Underline;
            paintForm.EnvironmentFont = paintForm.EnvironmentFont;
        }

        private void toggleStrikethroughBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            paintForm.EnvironmentFontStyle ^= FontStyle.Strikeout;
            paintForm.EnvironmentFont = paintForm.EnvironmentFont;
        }

        private void redEyeRemovalBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            
            // Red-eye removal goes to the editor like the other effects on the main bar.
            paintForm.ApplyRedEyeRemoval();
        }

        private void ellipseSelectBarButtonItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The Ellipse Select button joins the tool group, so pressing it releases whichever
            // tool was active.
            paintForm.ActivateEllipseSelection();
        }
    }
}
