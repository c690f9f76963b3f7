// Stand-in for ComponentOne's C1.Win.C1Preview.C1PreviewPane (not available here): shows the
// pages of its Document (a C1PrintDocument, a C1Report or any PrintDocument) at a zoom factor or
// whole, one page or a grid of Rows x Cols pages from StartPageIdx, and prints them.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using C1.Printing;

namespace C1.Win.C1Preview
{
    public enum ZoomModeEnum { Custom, ActualSize, PageWidth, WholePage }

    public enum ImageSetEnum { Classic, WinXP8196 }

    /// <summary>An export format offered by the preview (kept; PDF is the one it writes).</summary>
    public class ExporterOptions
    {
        public ExporterOptions(string name, string caption, bool a, bool b, bool c)
        {
            Name = name;
            Caption = caption;
        }

        public string Name { get; }
        public string Caption { get; }
    }

    public class ExportOptionsCollection
    {
        public ExporterOptions[] Content { get; set; } = new ExporterOptions[0];
    }

    public class C1PreviewPane : ScrollableControl, ISupportInitialize
    {
        object document;
        IList<Page> pages = new List<Page>();
        int start, rows = 1, cols = 1;
        ZoomModeEnum zoomMode = ZoomModeEnum.WholePage;
        float zoomFactor = 1f;

        public C1PreviewPane()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
            BackColor = SystemColors.AppWorkspace;
            AutoScroll = true;
        }

        public string StatusText { get; set; } = "";
        /// <summary>
        /// ShowPrintableArea is only stored in this stub and nothing drawn depends on it, whereas
        /// C1PreviewPane marks the printable area of each page when it is set.
        /// </summary>
        public bool ShowPrintableArea { get; set; }
        public bool PrintingLayout { get; set; }
        public bool IntegrateExternalTools { get; set; }
        public ExportOptionsCollection ExportOptions { get; } = new ExportOptionsCollection();

        /// <summary>Raised when the page shown or the number of pages changes.</summary>
        internal event EventHandler PageChanged;

        /// <summary>The document shown: a C1PrintDocument, a C1Report or a PrintDocument.</summary>
        public object Document
        {
            get => document;
            set
            {
                if (document is IPageSource old) old.PagesChanged -= OnPagesChanged;
                document = value;
                if (document is IPageSource source) source.PagesChanged += OnPagesChanged;
                start = 0;
                Reload();
            }
        }

        void OnPagesChanged(object sender, EventArgs e) => Reload();

        internal void Reload()
        {
            pages = PreviewPages.Of(document);
            if (start >= pages.Count) start = Math.Max(0, pages.Count - 1);
            UpdateLayout();
        }

        internal IList<Page> Pages => pages;

        public int PageCount => pages.Count;

        public ZoomModeEnum ZoomMode
        {
            get => zoomMode;
            set { zoomMode = value; UpdateLayout(); }
        }

        /// <summary>1 is actual size; setting it makes the zoom mode Custom.</summary>
        public float ZoomFactor
        {
            get => (float)CurrentZoom;
            set { zoomFactor = value; zoomMode = ZoomModeEnum.Custom; UpdateLayout(); }
        }

        public int Rows { get => rows; set { rows = Math.Max(1, value); UpdateLayout(); } }
        public int Cols { get => cols; set { cols = Math.Max(1, value); UpdateLayout(); } }

        /// <summary>The first page shown (0-based), kept within the document.</summary>
        public int StartPageIdx
        {
            get => start;
            set
            {
                start = Math.Max(0, Math.Min(value, pages.Count - 1));
                AutoScrollPosition = Point.Empty;
                UpdateLayout();
            }
        }

        public void FirstPage() => StartPageIdx = 0;
        public void LastPage() => StartPageIdx = pages.Count - 1;
        public void NextPage() => StartPageIdx = start + rows * cols;
        public void PreviousPage() => StartPageIdx = start - rows * cols;

        /// <summary>Prints the document after the print dialog.</summary>
        public void Print() => PreviewPages.Print(FindForm(), PreviewPages.PrintDocumentOf(document));

        internal void SaveAsPdf() => PreviewPages.SaveAsPdf(FindForm(), pages);

        double CurrentZoom
        {
            get
            {
                if (pages.Count == 0) return zoomFactor;
                Page page = pages[Math.Min(start, pages.Count - 1)];
                switch (zoomMode)
                {
                    case ZoomModeEnum.WholePage: return PreviewPages.WholePageZoom(page, rows, cols, ClientSize);
                    case ZoomModeEnum.PageWidth: return PreviewPages.PageWidthZoom(page, ClientSize);
                    case ZoomModeEnum.ActualSize: return 1;
                    default: return zoomFactor;
                }
            }
        }

        void UpdateLayout()
        {
            if (pages.Count > 0)
            {
                Size one = PreviewPages.PixelSize(pages[Math.Min(start, pages.Count - 1)], CurrentZoom);
                AutoScrollMinSize = zoomMode == ZoomModeEnum.WholePage ? Size.Empty
                    : new Size(cols * (one.Width + 10) + 10, rows * (one.Height + 10) + 10);
            }
            Invalidate();
            PageChanged?.Invoke(this, EventArgs.Empty);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            PreviewPages.Paint(e.Graphics, pages, start, rows, cols, CurrentZoom, AutoScrollPosition, ClientSize, BackColor);
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            if (zoomMode != ZoomModeEnum.Custom) UpdateLayout();
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
