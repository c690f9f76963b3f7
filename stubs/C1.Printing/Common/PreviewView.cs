// Stand-in helper, no outside product: what the preview controls of this assembly share - the
// pages of a document (a print or report document of this assembly, or any PrintDocument,
// whose pages are taken from a preview print), and the painting of those pages at a zoom.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace C1.Printing
{
    /// <summary>A document whose pages this assembly composes itself.</summary>
    internal interface IPageSource
    {
        IList<Page> GetPages();
        PrintDocument PrintDocument { get; }
        event EventHandler PagesChanged;
        void Refresh();
    }

    internal static class PreviewPages
    {
        /// <summary>The pages of a document given to a preview.</summary>
        public static IList<Page> Of(object document)
        {
            switch (document)
            {
                case null: return new List<Page>();
                case IPageSource source: return source.GetPages();
                case PagesPrintDocument pages: return pages.Pages;
                case PrintDocument print: return FromPrintDocument(print);
                default: return new List<Page>();
            }
        }

        public static PrintDocument PrintDocumentOf(object document)
            => document is IPageSource source ? source.PrintDocument : document as PrintDocument;

        /// <summary>Runs the document through a preview print and keeps each page as a picture.</summary>
        static IList<Page> FromPrintDocument(PrintDocument print)
        {
            var pages = new List<Page>();
            PrintController keep = print.PrintController;
            var controller = new PreviewPrintController();
            try
            {
                print.PrintController = controller;
                print.Print();
            }
            finally
            {
                print.PrintController = keep;
            }
            foreach (PreviewPageInfo info in controller.GetPreviewPageInfo())
            {
                // PhysicalSize is in hundredths of an inch.
                var size = new SizeF(info.PhysicalSize.Width * 0.72f, info.PhysicalSize.Height * 0.72f);
                var page = new Page(size);
                page.Ops.Add(new ImageOp { Image = PageImage.Live(info.Image), Rect = new RectangleF(PointF.Empty, size), Fit = ImageFit.Stretch });
                pages.Add(page);
            }
            return pages;
        }

        /// <summary>The size in pixels of a page at the zoom (1 = actual size on a 96 dpi screen).</summary>
        public static Size PixelSize(Page page, double zoom)
            => new Size((int)Math.Round(page.Size.Width / 72.0 * 96 * zoom), (int)Math.Round(page.Size.Height / 72.0 * 96 * zoom));

        /// <summary>Paints rows x cols pages from start, each at the zoom, with a margin around.</summary>
        public static void Paint(Graphics g, IList<Page> pages, int start, int rows, int cols, double zoom, Point offset, Size client, Color back)
        {
            g.Clear(back);
            if (pages.Count == 0) return;
            const int gap = 10;
            Size cell = PixelSize(pages[Math.Min(start, pages.Count - 1)], zoom);
            int totalWidth = cols * cell.Width + (cols + 1) * gap;
            int x0 = Math.Max(gap, (client.Width - totalWidth) / 2 + gap) + offset.X;
            for (int r = 0; r < rows; r++)
            {
                for (int c = 0; c < cols; c++)
                {
                    int index = start + r * cols + c;
                    if (index >= pages.Count) return;
                    Page page = pages[index];
                    Size size = PixelSize(page, zoom);
                    var rect = new Rectangle(x0 + c * (cell.Width + gap), gap + offset.Y + r * (cell.Height + gap), size.Width, size.Height);
                    g.FillRectangle(Brushes.Gray, rect.X + 3, rect.Y + 3, rect.Width, rect.Height);
                    g.FillRectangle(Brushes.White, rect);
                    GraphicsState state = g.Save();
                    g.SetClip(rect);
                    g.TranslateTransform(rect.X, rect.Y);
                    g.ScaleTransform((float)(zoom * 96 / 72), (float)(zoom * 96 / 72));
                    PageRenderer.Draw(g, page);
                    g.Restore(state);
                    g.DrawRectangle(Pens.Black, rect);
                }
            }
        }

        /// <summary>The zoom at which rows x cols pages fit the client area.</summary>
        public static double WholePageZoom(Page page, int rows, int cols, Size client)
        {
            Size one = PixelSize(page, 1);
            if (one.Width == 0 || one.Height == 0) return 1;
            double zx = (client.Width - (cols + 1) * 10.0) / (cols * one.Width);
            double zy = (client.Height - (rows + 1) * 10.0) / (rows * one.Height);
            return Math.Max(0.05, Math.Min(zx, zy));
        }

        public static double PageWidthZoom(Page page, Size client)
        {
            Size one = PixelSize(page, 1);
            return one.Width == 0 ? 1 : Math.Max(0.05, (client.Width - 20.0 - SystemInformation.VerticalScrollBarWidth) / one.Width);
        }

        /// <summary>Asks where to save and writes the pages as a PDF file.</summary>
        public static void SaveAsPdf(IWin32Window owner, IList<Page> pages)
        {
            using (var dialog = new SaveFileDialog { Filter = "PDF files (*.pdf)|*.pdf", DefaultExt = "pdf" })
            {
                if (dialog.ShowDialog(owner) == DialogResult.OK) PdfWriter.Save(pages, dialog.FileName);
            }
        }

        /// <summary>Lets the user pick the printer, then prints.</summary>
        public static void Print(IWin32Window owner, PrintDocument document)
        {
            if (document == null) return;
            using (var dialog = new PrintDialog { Document = document, UseEXDialog = true, AllowSomePages = true })
            {
                if (dialog.ShowDialog(owner) == DialogResult.OK) document.Print();
            }
        }
    }
}
