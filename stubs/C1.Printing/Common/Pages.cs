// Stand-in helper, no outside product: the page model shared by the PDF, preview and report
// stand-ins of this assembly (pages of text, image, line and box operations in points), drawn
// on a System.Drawing Graphics for the screen and the printer, and written to PDF by PDFsharp.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.IO;
using System.Runtime.CompilerServices;

[assembly: InternalsVisibleTo("WindowsApplicationAP")]
[assembly: InternalsVisibleTo("WindowsApplicationGL")]

namespace C1.Printing
{
    /// <summary>How an image fills the rectangle it is drawn into.</summary>
    internal enum ImageFit { Stretch, Clip, Scale }

    /// <summary>One page: its size in points and what is drawn on it, in order.</summary>
    internal sealed class Page
    {
        public Page(SizeF size) { Size = size; }
        public SizeF Size;
        public readonly List<PageOp> Ops = new List<PageOp>();
        public bool Landscape => Size.Width > Size.Height;
    }

    internal abstract class PageOp { }

    internal sealed class TextOp : PageOp
    {
        public string Text;
        public Font Font;
        public Color Color;
        public RectangleF Rect;
        public StringFormat Format;
    }

    internal sealed class ImageOp : PageOp
    {
        public PageImage Image;
        public RectangleF Rect;
        public ContentAlignment Align = ContentAlignment.MiddleCenter;
        public ImageFit Fit;
    }

    internal sealed class LineOp : PageOp
    {
        public Color Color;
        public float Width;
        public PointF P1, P2;
    }

    internal sealed class BoxOp : PageOp
    {
        public RectangleF Rect;
        public Color Fill = Color.Empty;
        public Color Stroke = Color.Empty;
        public float Width = 0.5f;
    }

    /// <summary>An image taken when it is drawn (the caller may dispose its own copy before the
    /// document is saved): the encoded bytes, the pixel size and the resolution.</summary>
    internal sealed class PageImage
    {
        byte[] bytes;
        public byte[] Bytes
        {
            get
            {
                if (bytes == null)
                    using (var ms = new MemoryStream()) { decoded.Save(ms, ImageFormat.Png); bytes = ms.ToArray(); }
                return bytes;
            }
            set => bytes = value;
        }
        public bool Jpeg;
        public int PixelWidth, PixelHeight;
        public float DpiX, DpiY;
        Image decoded;

        public static PageImage From(Image image, long jpegQuality = 90)
        {
            var result = new PageImage
            {
                PixelWidth = image.Width,
                PixelHeight = image.Height,
                DpiX = image.HorizontalResolution > 0 ? image.HorizontalResolution : 96f,
                DpiY = image.VerticalResolution > 0 ? image.VerticalResolution : 96f,
                Jpeg = image.RawFormat.Guid == ImageFormat.Jpeg.Guid
            };
            using (var ms = new MemoryStream())
            {
                if (result.Jpeg)
                {
                    ImageCodecInfo codec = Array.Find(ImageCodecInfo.GetImageEncoders(), c => c.FormatID == ImageFormat.Jpeg.Guid);
                    var parameters = new EncoderParameters(1);
                    parameters.Param[0] = new EncoderParameter(System.Drawing.Imaging.Encoder.Quality, jpegQuality);
                    using (var copy = new Bitmap(image)) copy.Save(ms, codec, parameters);
                }
                else
                {
                    using (var copy = new Bitmap(image)) copy.Save(ms, ImageFormat.Png);
                }
                result.Bytes = ms.ToArray();
            }
            return result;
        }

        /// <summary>An image kept as it is (a page picture of a preview), encoded only if it is
        /// written to PDF.</summary>
        public static PageImage Live(Image image) => new PageImage
        {
            decoded = image,
            PixelWidth = image.Width,
            PixelHeight = image.Height,
            DpiX = image.HorizontalResolution > 0 ? image.HorizontalResolution : 96f,
            DpiY = image.VerticalResolution > 0 ? image.VerticalResolution : 96f
        };

        /// <summary>Natural size in points (pixels at the image's own resolution).</summary>
        public SizeF PointSize => new SizeF(PixelWidth * 72f / DpiX, PixelHeight * 72f / DpiY);

        public Image Decoded
        {
            get
            {
                if (decoded == null) decoded = System.Drawing.Image.FromStream(new MemoryStream(Bytes));
                return decoded;
            }
        }

        /// <summary>Where the image goes inside rect for the given fit and alignment.</summary>
        public RectangleF Place(RectangleF rect, ImageFit fit, ContentAlignment align)
        {
            if (fit == ImageFit.Stretch) return rect;
            SizeF size = PointSize;
            if (fit == ImageFit.Scale && size.Width > 0 && size.Height > 0)
            {
                float k = Math.Min(rect.Width / size.Width, rect.Height / size.Height);
                size = new SizeF(size.Width * k, size.Height * k);
            }
            float x = rect.X, y = rect.Y;
            switch (align)
            {
                case ContentAlignment.TopCenter: case ContentAlignment.MiddleCenter: case ContentAlignment.BottomCenter:
                    x += (rect.Width - size.Width) / 2; break;
                case ContentAlignment.TopRight: case ContentAlignment.MiddleRight: case ContentAlignment.BottomRight:
                    x += rect.Width - size.Width; break;
            }
            switch (align)
            {
                case ContentAlignment.MiddleLeft: case ContentAlignment.MiddleCenter: case ContentAlignment.MiddleRight:
                    y += (rect.Height - size.Height) / 2; break;
                case ContentAlignment.BottomLeft: case ContentAlignment.BottomCenter: case ContentAlignment.BottomRight:
                    y += rect.Height - size.Height; break;
            }
            return new RectangleF(x, y, size.Width, size.Height);
        }
    }

    /// <summary>Draws pages on a Graphics whose unit is the point.</summary>
    internal static class PageRenderer
    {
        public static void Draw(Graphics g, Page page)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            foreach (PageOp op in page.Ops)
            {
                switch (op)
                {
                    case TextOp t:
                        if (!string.IsNullOrEmpty(t.Text)) DrawText(g, t);
                        break;
                    case ImageOp i:
                        RectangleF dest = i.Image.Place(i.Rect, i.Fit, i.Align);
                        if (i.Fit == ImageFit.Clip)
                        {
                            GraphicsState state = g.Save();
                            g.IntersectClip(i.Rect);
                            g.DrawImage(i.Image.Decoded, dest);
                            g.Restore(state);
                        }
                        else g.DrawImage(i.Image.Decoded, dest);
                        break;
                    case LineOp l:
                        using (var pen = new Pen(l.Color, l.Width)) g.DrawLine(pen, l.P1, l.P2);
                        break;
                    case BoxOp b:
                        if (!b.Fill.IsEmpty) using (var brush = new SolidBrush(b.Fill)) g.FillRectangle(brush, b.Rect);
                        if (!b.Stroke.IsEmpty) using (var pen = new Pen(b.Stroke, b.Width)) g.DrawRectangle(pen, b.Rect.X, b.Rect.Y, b.Rect.Width, b.Rect.Height);
                        break;
                }
            }
        }

        /// <summary>Text in its rectangle, line by line as the PDF writer lays it out (Mono's GDI+
        /// spaces the lines of one DrawString wrongly when the graphics are scaled).</summary>
        static void DrawText(Graphics g, TextOp t)
        {
            StringFormat f = t.Format ?? StringFormat.GenericDefault;
            RectangleF rect = t.Rect;
            bool hasBox = rect.Width > 0 && rect.Height > 0;
            bool wrap = hasBox && (f.FormatFlags & StringFormatFlags.NoWrap) == 0;
            List<string> lines = TextLines.Break(t.Text.Replace("\t", "    "), rect.Width, s => Measure.Width(s, t.Font), wrap);
            float lineHeight = Measure.LineHeight(t.Font);
            float total = lineHeight * lines.Count, y = rect.Y;
            if (hasBox)
            {
                if (f.LineAlignment == StringAlignment.Center) y += (rect.Height - total) / 2;
                else if (f.LineAlignment == StringAlignment.Far) y += rect.Height - total;
            }
            Font font = WorldFont(t.Font);
            using (var brush = new SolidBrush(t.Color))
            using (var line = new StringFormat(StringFormat.GenericTypographic) { Alignment = hasBox ? f.Alignment : StringAlignment.Near, FormatFlags = StringFormatFlags.NoWrap | StringFormatFlags.NoClip })
            {
                foreach (string text in lines)
                {
                    if (text.Length > 0) g.DrawString(text, font, brush, new RectangleF(rect.X, y, hasBox ? rect.Width : 100000f, lineHeight), line);
                    y += lineHeight;
                }
            }
        }

        static readonly Dictionary<Font, Font> worldFonts = new Dictionary<Font, Font>();

        /// <summary>The font sized in world units: the graphics draw one point per unit through a
        /// transform, so a size in points would be scaled twice.</summary>
        static Font WorldFont(Font font)
        {
            lock (worldFonts)
            {
                if (!worldFonts.TryGetValue(font, out Font f))
                    worldFonts[font] = f = new Font(string.IsNullOrEmpty(font.OriginalFontName) ? font.Name : font.OriginalFontName, font.SizeInPoints, font.Style, GraphicsUnit.Pixel);
                return f;
            }
        }

        /// <summary>A picture of a page at the given resolution, white behind it.</summary>
        public static Bitmap ToBitmap(Page page, float dpi)
        {
            var bmp = new Bitmap(Math.Max(1, (int)Math.Ceiling(page.Size.Width * dpi / 72f)), Math.Max(1, (int)Math.Ceiling(page.Size.Height * dpi / 72f)));
            bmp.SetResolution(dpi, dpi);
            using (Graphics g = Graphics.FromImage(bmp))
            {
                g.Clear(Color.White);
                Measure.UsePoints(g);
                Draw(g, page);
            }
            return bmp;
        }
    }

    /// <summary>A PrintDocument that prints pages of the page model; the pages are asked for
    /// each time printing begins, so they follow the latest data.</summary>
    internal sealed class PagesPrintDocument : PrintDocument
    {
        readonly Func<IList<Page>> source;
        IList<Page> pages;
        int next, last;

        public PagesPrintDocument(Func<IList<Page>> source) { this.source = source; }

        public IList<Page> Pages => source();

        protected override void OnBeginPrint(PrintEventArgs e)
        {
            pages = source();
            next = 0;
            last = pages.Count - 1;
            if (PrinterSettings.PrintRange == PrintRange.SomePages)
            {
                next = Math.Max(0, PrinterSettings.FromPage - 1);
                last = Math.Min(pages.Count - 1, PrinterSettings.ToPage - 1);
            }
            base.OnBeginPrint(e);
        }

        protected override void OnQueryPageSettings(QueryPageSettingsEventArgs e)
        {
            if (pages != null && next < pages.Count)
            {
                Page p = pages[next];
                e.PageSettings.Landscape = p.Landscape;
            }
            base.OnQueryPageSettings(e);
        }

        protected override void OnPrintPage(PrintPageEventArgs e)
        {
            base.OnPrintPage(e);
            if (pages == null || next > last || pages.Count == 0) { e.HasMorePages = false; return; }
            GraphicsState state = e.Graphics.Save();
            Measure.UsePoints(e.Graphics);
            PageRenderer.Draw(e.Graphics, pages[next]);
            e.Graphics.Restore(state);
            next++;
            e.HasMorePages = next <= last;
        }
    }

    /// <summary>Text measured in points (on a fine grid, so that the hinting of small pixel sizes
    /// does not change the widths), and graphics set to draw in points.</summary>
    internal static class Measure
    {
        const float Scale = 4f;
        static readonly Graphics graphics = Graphics.FromImage(new Bitmap(1, 1));
        static readonly Dictionary<Font, Font> large = new Dictionary<Font, Font>();

        /// <summary>The font at four times its size, and how many pixels of it make one point.</summary>
        static Font Large(Font font, out float pixelsPerPoint)
        {
            pixelsPerPoint = Scale * graphics.DpiY / 72f;
            if (!large.TryGetValue(font, out Font f))
                large[font] = f = new Font(string.IsNullOrEmpty(font.OriginalFontName) ? font.Name : font.OriginalFontName, font.SizeInPoints * Scale, font.Style, GraphicsUnit.Point);
            return f;
        }

        public static float LineHeight(Font font) => font.GetHeight(72f);

        public static float Width(string text, Font font)
        {
            lock (graphics)
            {
                Font f = Large(font, out float k);
                return graphics.MeasureString(text, f, PointF.Empty, StringFormat.GenericTypographic).Width / k;
            }
        }

        /// <summary>The height of the text broken into lines of the width (unless the format says NoWrap).</summary>
        public static float Height(string text, Font font, float width, StringFormat format)
        {
            bool wrap = format == null || (format.FormatFlags & StringFormatFlags.NoWrap) == 0;
            return Math.Max(1, TextLines.Break(text ?? "", width, s => Width(s, font), wrap).Count) * LineHeight(font);
        }

        /// <summary>Makes one unit of the graphics one point (through a transform: drawing text with
        /// the page unit set to points goes wrong in Mono's GDI+).</summary>
        public static void UsePoints(Graphics g)
        {
            g.PageUnit = GraphicsUnit.Pixel;
            g.ScaleTransform(g.DpiX / 72f, g.DpiY / 72f);
        }
    }

    /// <summary>Sizes of the paper in points.</summary>
    internal static class Paper
    {
        public static readonly SizeF Letter = new SizeF(612f, 792f);

        public static SizeF Oriented(SizeF size, bool landscape)
            => landscape == (size.Width > size.Height) ? size : new SizeF(size.Height, size.Width);
    }
}
