// Stand-in for ComponentOne's C1.C1Pdf.C1PdfDocument (not available here): keeps the pages the
// code draws (text in rectangles, images, lines; coordinates in points, Letter paper unless the
// code turns it to landscape) and writes them as a real PDF file through PDFsharp on Save.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using C1.Printing;

namespace C1.C1Pdf
{
    public enum ImageQualityEnum { Low, Medium, Default, High, Highest, Maximum }

    public enum FontTypeEnum { Standard, TrueType, Embedded }

    public enum ImageSizeModeEnum { Clip, Scale, Stretch }

    /// <summary>Passwords and permissions the code gives the document; kept with it (the file is
    /// written without encryption).</summary>
    public class PdfSecurity
    {
        public string UserPassword { get; set; } = "";
        public string OwnerPassword { get; set; } = "";
        public bool AllowEditContent { get; set; } = true;
        public bool AllowEditAnnotations { get; set; } = true;
        public bool AllowCopyContent { get; set; } = true;
        public bool AllowPrint { get; set; } = true;
    }

    public class PdfPageCollection
    {
        readonly C1PdfDocument owner;
        internal PdfPageCollection(C1PdfDocument owner) { this.owner = owner; }
        public int Count => owner.PageList.Count;
    }

    public class C1PdfDocument : Component, ISupportInitialize
    {
        internal readonly List<Page> PageList = new List<Page>();
        int current;
        bool landscape;

        public C1PdfDocument()
        {
            Pages = new PdfPageCollection(this);
            Clear();
        }

        public PdfSecurity Security { get; } = new PdfSecurity();
        public PdfPageCollection Pages { get; }
        public ImageQualityEnum ImageQuality { get; set; } = ImageQualityEnum.Default;
        public FontTypeEnum FontType { get; set; } = FontTypeEnum.TrueType;
        public bool UseFileCaching { get; set; }
        public float RotateAngle { get; set; }

        /// <summary>Landscape turns the current page and the pages added after it.</summary>
        public bool Landscape
        {
            get => landscape;
            set
            {
                landscape = value;
                Page page = PageList[current];
                page.Size = Paper.Oriented(page.Size, value);
            }
        }

        /// <summary>The whole current page, in points.</summary>
        public RectangleF PageRectangle => new RectangleF(PointF.Empty, PageList[current].Size);

        /// <summary>The page drawn on (0-based); setting it goes back to an earlier page.</summary>
        public int CurrentPage
        {
            get => current;
            set
            {
                if (value < 0 || value >= PageList.Count) throw new ArgumentOutOfRangeException(nameof(value));
                current = value;
            }
        }

        /// <summary>Empties the document: one blank page, as a new document has.</summary>
        public void Clear()
        {
            PageList.Clear();
            encoded.Clear();
            PageList.Add(new Page(Paper.Oriented(Paper.Letter, landscape)));
            current = 0;
        }

        public void NewPage()
        {
            PageList.Add(new Page(Paper.Oriented(Paper.Letter, landscape)));
            current = PageList.Count - 1;
        }

        public void DrawString(string text, Font font, Brush brush, RectangleF rc, StringFormat sf)
        {
            if (string.IsNullOrEmpty(text)) return;
            PageList[current].Ops.Add(new TextOp
            {
                Text = text,
                Font = font,
                Color = brush is SolidBrush solid ? solid.Color : Color.Black,
                Rect = rc,
                Format = sf == null ? StringFormat.GenericDefault : (StringFormat)sf.Clone()
            });
        }

        public void DrawString(string text, Font font, Brush brush, RectangleF rc)
            => DrawString(text, font, brush, rc, StringFormat.GenericDefault);

        /// <summary>Draws the image stretched over the rectangle.</summary>
        public void DrawImage(Image img, RectangleF rc)
            => DrawImage(img, rc, ContentAlignment.MiddleCenter, ImageSizeModeEnum.Stretch);

        public void DrawImage(Image img, RectangleF rc, ContentAlignment align, ImageSizeModeEnum mode)
        {
            if (img == null) return;
            PageList[current].Ops.Add(new ImageOp
            {
                Image = Encode(img),
                Rect = rc,
                Align = align,
                Fit = mode == ImageSizeModeEnum.Clip ? ImageFit.Clip : mode == ImageSizeModeEnum.Scale ? ImageFit.Scale : ImageFit.Stretch
            });
        }

        public void DrawLine(Pen pen, float x1, float y1, float x2, float y2)
        {
            PageList[current].Ops.Add(new LineOp { Color = pen.Color, Width = pen.Width, P1 = new PointF(x1, y1), P2 = new PointF(x2, y2) });
        }

        public void Save(string fileName)
        {
            PdfWriter.Save(PageList, fileName);
        }

        public void Save(Stream stream)
        {
            PdfWriter.Save(PageList, stream);
        }

        // The same picture (a form's background) is drawn on many pages: it is encoded once.
        readonly Dictionary<Image, PageImage> encoded = new Dictionary<Image, PageImage>();

        PageImage Encode(Image img)
        {
            if (!encoded.TryGetValue(img, out PageImage image))
            {
                long quality = ImageQuality == ImageQualityEnum.Low ? 50 : ImageQuality == ImageQualityEnum.Medium ? 75 : ImageQuality >= ImageQualityEnum.Highest ? 100 : 90;
                encoded[img] = image = PageImage.From(img, quality);
            }
            return image;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
