// Stand-in for ComponentOne's C1.Win.C1Preview.C1PrintPreviewControl (not available here): a
// tool strip (file, navigation, page view, zoom and text groups, whose buttons the code may
// rename, resize or hide) over a C1PreviewPane that shows the document. Print prints, Save
// writes a PDF file, Reflow composes the document again.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using C1.Printing;

namespace C1.Win.C1Preview
{
    /// <summary>A group of tool strip buttons; the code sets their names, sizes, visibility and tips.</summary>
    public class ToolBarGroup
    {
        internal readonly ToolStrip Strip;
        bool visible = true;

        internal ToolBarGroup(ToolStrip strip) { Strip = strip; }

        internal ToolStripButton Button(string text, EventHandler click)
        {
            var b = new ToolStripButton(text) { DisplayStyle = ToolStripItemDisplayStyle.Text };
            b.Click += click;
            Strip.Items.Add(b);
            return b;
        }

        public bool Visible
        {
            get => visible;
            set
            {
                visible = value;
                foreach (ToolStripItem item in Items) item.Visible = value;
            }
        }

        internal ToolStripItem[] Items = new ToolStripItem[0];

        // File
        public ToolStripItem Open { get; internal set; }
        public ToolStripItem Save { get; internal set; }
        public ToolStripItem Print { get; internal set; }
        public ToolStripItem PageSetup { get; internal set; }
        public ToolStripItem Reflow { get; internal set; }
        // Navigation
        public ToolStripItem GoFirst { get; internal set; }
        public ToolStripItem GoPrev { get; internal set; }
        public ToolStripItem GoNext { get; internal set; }
        public ToolStripItem GoLast { get; internal set; }
        public ToolStripItem HistoryPrev { get; internal set; }
        public ToolStripItem HistoryNext { get; internal set; }
        public ToolStripItem LblPage { get; internal set; }
        public ToolStripItem LblOfPages { get; internal set; }
        // Page view
        public ToolStripItem Single { get; internal set; }
        public ToolStripItem Continuous { get; internal set; }
        public ToolStripItem Facing { get; internal set; }
        public ToolStripItem FacingContinuous { get; internal set; }
        // Zoom
        public ToolStripItem ZoomIn { get; internal set; }
        public ToolStripItem ZoomOut { get; internal set; }
        public ToolStripDropDownButton ZoomTool { get; internal set; }
        public ToolStripItem ZoomInTool { get; internal set; }
        public ToolStripItem ZoomOutTool { get; internal set; }
        // Text
        public ToolStripItem Hand { get; internal set; }
        public ToolStripItem SelectText { get; internal set; }
        public ToolStripItem Find { get; internal set; }

        // Tool tips: each sets the tip of its button.
        public string ToolTipFileOpen { get => Tip(Open); set => Tip(Open, value); }
        public string ToolTipFileSave { get => Tip(Save); set => Tip(Save, value); }
        public string ToolTipPrint { get => Tip(Print); set => Tip(Print, value); }
        public string ToolTipPageSetup { get => Tip(PageSetup); set => Tip(PageSetup, value); }
        public string ToolTipReflow { get => Tip(Reflow); set => Tip(Reflow, value); }
        public string ToolTipGoToFirstPage { get => Tip(GoFirst); set => Tip(GoFirst, value); }
        public string ToolTipGoToPrevPage { get => Tip(GoPrev); set => Tip(GoPrev, value); }
        public string ToolTipGoToNextPage { get => Tip(GoNext); set => Tip(GoNext, value); }
        public string ToolTipGoToLastPage { get => Tip(GoLast); set => Tip(GoLast, value); }
        public string ToolTipHistoryPrev { get => Tip(HistoryPrev); set => Tip(HistoryPrev, value); }
        public string ToolTipHistoryNext { get => Tip(HistoryNext); set => Tip(HistoryNext, value); }
        public string ToolTipPageNo { get => Tip(LblPage); set => Tip(LblPage, value); }
        public string ToolTipViewSinglePage { get => Tip(Single); set => Tip(Single, value); }
        public string ToolTipViewContinuous { get => Tip(Continuous); set => Tip(Continuous, value); }
        public string ToolTipViewFacing { get => Tip(Facing); set => Tip(Facing, value); }
        public string ToolTipViewFacingContinuous { get => Tip(FacingContinuous); set => Tip(FacingContinuous, value); }
        public string ToolTipZoomIn { get => Tip(ZoomIn); set => Tip(ZoomIn, value); }
        public string ToolTipZoomOut { get => Tip(ZoomOut); set => Tip(ZoomOut, value); }
        public string ToolTipZoomTool { get => Tip(ZoomTool); set => Tip(ZoomTool, value); }
        public string ToolTipZoomFactor { get => Tip(ZoomTool); set => Tip(ZoomTool, value); }
        public string ToolTipToolZoomIn { get => Tip(ZoomInTool); set => Tip(ZoomInTool, value); }
        public string ToolTipToolZoomOut { get => Tip(ZoomOutTool); set => Tip(ZoomOutTool, value); }
        public string ToolTipToolHand { get => Tip(Hand); set => Tip(Hand, value); }
        public string ToolTipToolTextSelect { get => Tip(SelectText); set => Tip(SelectText, value); }
        public string ToolTipFind { get => Tip(Find); set => Tip(Find, value); }

        static string Tip(ToolStripItem item) => item?.ToolTipText;
        static void Tip(ToolStripItem item, string text) { if (item != null) item.ToolTipText = text; }
    }

    public class ToolBars
    {
        internal ToolBars(ToolStrip strip)
        {
            File = new ToolBarGroup(strip);
            Navigation = new ToolBarGroup(strip);
            Page = new ToolBarGroup(strip);
            Zoom = new ToolBarGroup(strip);
            Text = new ToolBarGroup(strip);
        }

        public ToolBarGroup File { get; }
        public ToolBarGroup Navigation { get; }
        public ToolBarGroup Page { get; }
        public ToolBarGroup Zoom { get; }
        public ToolBarGroup Text { get; }
    }

    /// <summary>The side panels of the preview; kept hidden.</summary>
    public class C1PreviewThumbnailView : Control
    {
        /// <summary>
        /// UseImageAsThumbnail is only stored here; this panel and the two below are empty controls
        /// kept hidden, unlike C1PrintPreviewControl, whose panels show page thumbnails, the
        /// document outline and text search results.
        /// </summary>
        public bool UseImageAsThumbnail { get; set; }
    }

    public class C1PreviewOutlineView : Control { }

    public class C1PreviewTextSearchPanel : Control { }

    public class C1PrintPreviewControl : UserControl, ISupportInitialize
    {
        readonly ToolStrip strip = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden };

        public C1PrintPreviewControl()
        {
            PreviewPane = new C1PreviewPane { Dock = DockStyle.Fill, ZoomMode = ZoomModeEnum.WholePage };
            ToolBars = new ToolBars(strip);
            BuildToolBars();
            Controls.Add(PreviewPane);
            Controls.Add(strip);
            PreviewPane.PageChanged += (s, e) => UpdatePageLabel();
        }

        public ToolBars ToolBars { get; }
        public C1PreviewPane PreviewPane { get; }
        public C1PreviewThumbnailView PreviewThumbnailView { get; } = new C1PreviewThumbnailView { Visible = false };
        public C1PreviewOutlineView PreviewOutlineView { get; } = new C1PreviewOutlineView { Visible = false };
        public C1PreviewTextSearchPanel PreviewTextSearchPanel { get; } = new C1PreviewTextSearchPanel { Visible = false };
        /// <summary>
        /// ImageSet is only stored in this stub, whose tool strip buttons show text only, while
        /// C1PrintPreviewControl takes its toolbar images from the chosen set.
        /// </summary>
        public ImageSetEnum ImageSet { get; set; }

        public object Document
        {
            get => PreviewPane.Document;
            set => PreviewPane.Document = value;
        }

        void BuildToolBars()
        {
            ToolBarGroup f = ToolBars.File, n = ToolBars.Navigation, p = ToolBars.Page, z = ToolBars.Zoom, t = ToolBars.Text;
            // Open, Page Setup, Back, Forward, Hand, Select and Find get empty click handlers and
            // start hidden in this stub, whereas C1PrintPreviewControl opens documents, shows a
            // page setup dialog, steps through its view history and offers hand, text selection
            // and find tools.
            f.Open = f.Button("Open", (s, e) => { });
            f.Open.Visible = false;
            // Save writes only a PDF file here, while the save button of C1PrintPreviewControl
            // offers its export formats.
            f.Save = f.Button("Save PDF", (s, e) => PreviewPane.SaveAsPdf());
            f.Print = f.Button("Print", (s, e) => PreviewPane.Print());
            f.PageSetup = f.Button("Page Setup", (s, e) => { });
            f.PageSetup.Visible = false;
            f.Reflow = f.Button("Reflow", (s, e) => { if (PreviewPane.Document is IPageSource source) source.Refresh(); });
            f.Items = new[] { f.Open, f.Save, f.Print, f.PageSetup, f.Reflow };
            strip.Items.Add(new ToolStripSeparator());

            n.GoFirst = n.Button("|<", (s, e) => PreviewPane.FirstPage());
            n.GoPrev = n.Button("<", (s, e) => PreviewPane.PreviousPage());
            n.LblPage = new ToolStripLabel("");
            strip.Items.Add(n.LblPage);
            n.LblOfPages = new ToolStripLabel("");
            strip.Items.Add(n.LblOfPages);
            n.GoNext = n.Button(">", (s, e) => PreviewPane.NextPage());
            n.GoLast = n.Button(">|", (s, e) => PreviewPane.LastPage());
            n.HistoryPrev = n.Button("Back", (s, e) => { });
            n.HistoryNext = n.Button("Forward", (s, e) => { });
            n.HistoryPrev.Visible = n.HistoryNext.Visible = false;
            n.Items = new[] { n.GoFirst, n.GoPrev, n.LblPage, n.LblOfPages, n.GoNext, n.GoLast };
            strip.Items.Add(new ToolStripSeparator());

            p.Single = p.Button("One page", (s, e) => { PreviewPane.Rows = 1; PreviewPane.Cols = 1; PreviewPane.ZoomMode = ZoomModeEnum.WholePage; });
            p.Continuous = p.Button("Page width", (s, e) => { PreviewPane.Rows = 1; PreviewPane.Cols = 1; PreviewPane.ZoomMode = ZoomModeEnum.PageWidth; });
            p.Facing = p.Button("Two pages", (s, e) => { PreviewPane.Rows = 1; PreviewPane.Cols = 2; PreviewPane.ZoomMode = ZoomModeEnum.WholePage; });
            p.FacingContinuous = p.Button("Four pages", (s, e) => { PreviewPane.Rows = 2; PreviewPane.Cols = 2; PreviewPane.ZoomMode = ZoomModeEnum.WholePage; });
            p.Items = new[] { p.Single, p.Continuous, p.Facing, p.FacingContinuous };
            strip.Items.Add(new ToolStripSeparator());

            z.ZoomOut = z.Button("-", (s, e) => PreviewPane.ZoomFactor = PreviewPane.ZoomFactor / 1.25f);
            z.ZoomIn = z.Button("+", (s, e) => PreviewPane.ZoomFactor = PreviewPane.ZoomFactor * 1.25f);
            z.ZoomTool = new ToolStripDropDownButton("Zoom");
            z.ZoomInTool = new ToolStripMenuItem("Actual size", null, (s, e) => PreviewPane.ZoomFactor = 1f);
            z.ZoomOutTool = new ToolStripMenuItem("Whole page", null, (s, e) => PreviewPane.ZoomMode = ZoomModeEnum.WholePage);
            z.ZoomTool.DropDownItems.AddRange(new[] { z.ZoomInTool, z.ZoomOutTool });
            strip.Items.Add(z.ZoomTool);
            z.Items = new[] { z.ZoomOut, z.ZoomIn, (ToolStripItem)z.ZoomTool };

            t.Hand = t.Button("Hand", (s, e) => { });
            t.SelectText = t.Button("Select", (s, e) => { });
            t.Find = t.Button("Find", (s, e) => { });
            t.Hand.Visible = t.SelectText.Visible = t.Find.Visible = false;
            t.Items = new ToolStripItem[0];
        }

        void UpdatePageLabel()
        {
            int count = PreviewPane.PageCount;
            ToolBars.Navigation.LblPage.Text = count == 0 ? "" : "Page " + (PreviewPane.StartPageIdx + 1);
            ToolBars.Navigation.LblOfPages.Text = count == 0 ? "" : "of " + count;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
