// Stand-in for the CoolPrintPreview dialog and control (outside code; only its ZoomMode.cs is in
// the repository, built here from 004_WindowsApplicationGL/src/CoolPrintPreview): a form with a
// tool strip (print, save as PDF, zoom, page navigation) over a control that shows the pages of a
// PrintDocument at a zoom mode or factor, from StartPage on. A document of this assembly (a report's
// Document) is saved with its text and lines; any other PrintDocument as pictures of its pages.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;
using C1.Printing;

namespace CoolPrintPreview
{
    public class CoolPrintPreviewControl : UserControl
    {
        PrintDocument document;
        IList<Page> pages = new List<Page>();
        ZoomMode zoomMode = ZoomMode.FullPage;
        double zoom = 1;
        int startPage;

        public CoolPrintPreviewControl()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
            BackColor = SystemColors.AppWorkspace;
            AutoScroll = true;
        }

        /// <summary>Raised when the page shown or the number of pages changes.</summary>
        public event EventHandler StartPageChanged;

        public PrintDocument Document
        {
            get => document;
            set
            {
                document = value;
                startPage = 0;
                RefreshPreview();
            }
        }

        /// <summary>Runs the document again and shows its pages.</summary>
        public void RefreshPreview()
        {
            Cursor keep = Cursor;
            Cursor = Cursors.WaitCursor;
            try { pages = PreviewPages.Of(document); }
            finally { Cursor = keep; }
            UpdateScroll();
        }

        public int PageCount => pages.Count;

        /// <summary>The first page shown (0-based), kept within the document.</summary>
        public int StartPage
        {
            get => startPage;
            set
            {
                int page = Math.Max(0, Math.Min(value, pages.Count - 1));
                if (page == startPage) return;
                startPage = page;
                UpdateScroll();
            }
        }

        internal ZoomMode ZoomMode
        {
            get => zoomMode;
            set { zoomMode = value; UpdateScroll(); }
        }

        /// <summary>The zoom (1 = actual size); setting it makes the zoom mode Custom.</summary>
        public double Zoom
        {
            get => CurrentZoom;
            set { zoom = Math.Max(0.05, value); zoomMode = ZoomMode.Custom; UpdateScroll(); }
        }

        int Columns => zoomMode == ZoomMode.TwoPages ? 2 : 1;

        double CurrentZoom
        {
            get
            {
                if (pages.Count == 0) return zoom;
                Page page = pages[Math.Min(startPage, pages.Count - 1)];
                switch (zoomMode)
                {
                    case ZoomMode.ActualSize: return 1;
                    case ZoomMode.FullPage: return PreviewPages.WholePageZoom(page, 1, 1, ClientSize);
                    case ZoomMode.TwoPages: return PreviewPages.WholePageZoom(page, 1, 2, ClientSize);
                    case ZoomMode.PageWidth: return PreviewPages.PageWidthZoom(page, ClientSize);
                    default: return zoom;
                }
            }
        }

        void UpdateScroll()
        {
            if (pages.Count > 0)
            {
                Size one = PreviewPages.PixelSize(pages[Math.Min(startPage, pages.Count - 1)], CurrentZoom);
                AutoScrollMinSize = zoomMode == ZoomMode.FullPage || zoomMode == ZoomMode.TwoPages ? Size.Empty
                    : new Size(Columns * (one.Width + 10) + 10, one.Height + 20);
            }
            Invalidate();
            StartPageChanged?.Invoke(this, EventArgs.Empty);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            PreviewPages.Paint(e.Graphics, pages, startPage, 1, Columns, CurrentZoom, AutoScrollPosition, ClientSize, BackColor);
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            UpdateScroll();
        }

        /// <summary>Prints the document after the print dialog.</summary>
        public void Print() => PreviewPages.Print(FindForm(), document);

        /// <summary>Asks where to save and writes the pages shown as a PDF file.</summary>
        internal void SaveAsPdf() => PreviewPages.SaveAsPdf(FindForm(), pages);
    }

    public class CoolPrintPreviewDialog : Form
    {
        readonly CoolPrintPreviewControl preview = new CoolPrintPreviewControl { Dock = DockStyle.Fill };
        readonly ToolStrip strip = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden };
        readonly ToolStripLabel pageLabel = new ToolStripLabel();
        PrintDocument document;

        public CoolPrintPreviewDialog()
        {
            Text = "Print Preview";
            Size = new Size(900, 700);
            StartPosition = FormStartPosition.CenterParent;
            ShowInTaskbar = false;

            strip.Items.Add(new ToolStripButton("Print", null, (s, e) => preview.Print()));
            strip.Items.Add(new ToolStripButton("Save PDF", null, (s, e) => preview.SaveAsPdf()));
            strip.Items.Add(new ToolStripSeparator());
            var zoom = new ToolStripDropDownButton("Zoom");
            zoom.DropDownItems.Add("Actual size", null, (s, e) => preview.ZoomMode = ZoomMode.ActualSize);
            zoom.DropDownItems.Add("Full page", null, (s, e) => preview.ZoomMode = ZoomMode.FullPage);
            zoom.DropDownItems.Add("Page width", null, (s, e) => preview.ZoomMode = ZoomMode.PageWidth);
            zoom.DropDownItems.Add("Two pages", null, (s, e) => preview.ZoomMode = ZoomMode.TwoPages);
            zoom.DropDownItems.Add(new ToolStripSeparator());
            foreach (int percent in new[] { 200, 150, 100, 75, 50, 25 })
            {
                double factor = percent / 100.0;
                zoom.DropDownItems.Add(percent + "%", null, (s, e) => preview.Zoom = factor);
            }
            strip.Items.Add(zoom);
            strip.Items.Add(new ToolStripSeparator());
            strip.Items.Add(new ToolStripButton("|<", null, (s, e) => preview.StartPage = 0));
            strip.Items.Add(new ToolStripButton("<", null, (s, e) => preview.StartPage--));
            strip.Items.Add(pageLabel);
            strip.Items.Add(new ToolStripButton(">", null, (s, e) => preview.StartPage++));
            strip.Items.Add(new ToolStripButton(">|", null, (s, e) => preview.StartPage = preview.PageCount - 1));
            strip.Items.Add(new ToolStripSeparator());
            strip.Items.Add(new ToolStripButton("Close", null, (s, e) => Close()));

            preview.StartPageChanged += (s, e) => pageLabel.Text = preview.PageCount == 0 ? "" : "Page " + (preview.StartPage + 1) + " of " + preview.PageCount;
            Controls.Add(preview);
            Controls.Add(strip);
        }

        /// <summary>The document shown; its pages are made when the dialog opens.</summary>
        public PrintDocument Document
        {
            get => document;
            set
            {
                document = value;
                if (Visible) preview.Document = value;
            }
        }

        protected override void OnShown(EventArgs e)
        {
            base.OnShown(e);
            preview.Document = document;
        }
    }
}
