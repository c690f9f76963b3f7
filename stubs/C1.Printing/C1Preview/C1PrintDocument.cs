// Stand-in for ComponentOne's C1.C1Preview.C1PrintDocument (not available here): a document of
// render objects that is composed into pages (Letter paper, the margins, page header and page
// footer of its PageLayout), with the tables' bound row groups filled from their queries. The
// pages are shown by the preview controls, printed as a PrintDocument and saved as PDF.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using C1.Printing;

namespace C1.C1Preview
{
    /// <summary>Paper margins in inches.</summary>
    public class C1PageSettings
    {
        public double LeftMargin { get; set; } = 0.75;
        public double RightMargin { get; set; } = 0.75;
        public double TopMargin { get; set; } = 0.75;
        public double BottomMargin { get; set; } = 0.75;
        public bool Landscape { get; set; }
    }

    public class PageLayout
    {
        public C1PageSettings PageSettings { get; } = new C1PageSettings();
        public RenderObject PageHeader { get; set; }
        public RenderObject PageFooter { get; set; }
    }

    public class C1PrintDocument : Component, ISupportInitialize, IPageSource
    {
        List<Page> pages;
        PagesPrintDocument printDocument;

        public C1PrintDocument() { Clear(); }

        public Style Style { get; } = new Style();
        public RenderArea Body { get; private set; }
        public PageLayout PageLayout { get; private set; }
        public DataBinding.DataSchema DataSchema { get; private set; }

        /// <summary>True while the document is being composed.</summary>
        public bool BusyState { get; private set; }

        /// <summary>Set while composing to stop it; the pages made so far are kept.</summary>
        public bool Cancel { get; set; }

        public event EventHandler DocumentStarting;
        public event EventHandler DocumentEnded;

        /// <summary>Removes the body, page header, page footer, data and pages.</summary>
        public void Clear()
        {
            Body = new RenderArea();
            PageLayout = new PageLayout();
            DataSchema = new DataBinding.DataSchema();
            pages = null;
        }

        /// <summary>Composes the pages anew (the bound queries run again).</summary>
        public void Generate()
        {
            BusyState = true;
            Cancel = false;
            try
            {
                DocumentStarting?.Invoke(this, EventArgs.Empty);
                foreach (DataBinding.DataSet set in DataSchema.DataSets) set.Reset();
                pages = new DocumentComposer(this).Compose();
            }
            finally
            {
                BusyState = false;
            }
            DocumentEnded?.Invoke(this, EventArgs.Empty);
            PagesChanged?.Invoke(this, EventArgs.Empty);
        }

        public void Reflow() { Generate(); }

        internal bool IsCancelled => Cancel;

        internal event EventHandler PagesChanged;

        /// <summary>The composed pages (composed now if they are not yet).</summary>
        internal IList<Page> Pages
        {
            get
            {
                if (pages == null) Generate();
                return pages;
            }
        }

        IList<Page> IPageSource.GetPages() => Pages;

        event EventHandler IPageSource.PagesChanged { add => PagesChanged += value; remove => PagesChanged -= value; }

        void IPageSource.Refresh() => Generate();

        PrintDocument IPageSource.PrintDocument => PrintDocument;

        internal PrintDocument PrintDocument => printDocument ?? (printDocument = new PagesPrintDocument(() => Pages));

        /// <summary>Writes the pages to a PDF file.</summary>
        internal void ExportToPdf(string fileName) { PdfWriter.Save(Pages, fileName); }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Lays the document's objects out on pages, top to bottom.</summary>
    internal sealed class DocumentComposer
    {
        readonly C1PrintDocument doc;
        readonly List<Page> pages = new List<Page>();
        SizeF paper;
        float left, right, top, bottom, y;
        Page page;

        const float CellPadX = 2f, CellPadY = 1f;

        public DocumentComposer(C1PrintDocument doc)
        {
            this.doc = doc;
        }

        public List<Page> Compose()
        {
            C1PageSettings ps = doc.PageLayout.PageSettings;
            // The paper is always Letter in this stub, because its page settings hold only margins
            // and orientation. The library takes the paper size from the page settings.
            paper = Paper.Oriented(Paper.Letter, ps.Landscape);
            left = (float)ps.LeftMargin * 72;
            right = paper.Width - (float)ps.RightMargin * 72;
            NewPage();
            foreach (RenderObject o in doc.Body.Children)
            {
                if (doc.IsCancelled) break;
                Flow(o, left, right - left, doc.Style);
            }
            return pages;
        }

        void NewPage()
        {
            C1PageSettings ps = doc.PageLayout.PageSettings;
            page = new Page(paper);
            pages.Add(page);
            top = (float)ps.TopMargin * 72;
            bottom = paper.Height - (float)ps.BottomMargin * 72;
            float width = right - left;
            RenderObject header = doc.PageLayout.PageHeader, footer = doc.PageLayout.PageFooter;
            if (header != null)
            {
                float h = DrawFixed(header, left, top, width);
                top += h + header.Style.Spacing.Bottom.Points;
            }
            if (footer != null)
            {
                float h = Height(footer, width, doc.Style);
                DrawFixed(footer, left, bottom - h, width);
                bottom -= h + footer.Style.Spacing.Top.Points;
            }
            y = top;
        }

        /// <summary>Draws a header or footer at a fixed place, unsplit; returns its height.</summary>
        float DrawFixed(RenderObject o, float x, float at, float width)
        {
            Page keep = page; float keepY = y, keepBottom = bottom;
            y = at; bottom = float.MaxValue;
            Flow(o, x, width, doc.Style);
            float h = y - at;
            page = keep; y = keepY; bottom = keepBottom;
            return h;
        }

        float Height(RenderObject o, float width, Style ambient)
        {
            Page keep = page; float keepY = y, keepBottom = bottom;
            page = new Page(paper); y = 0; bottom = float.MaxValue;
            Flow(o, 0, width, ambient);
            float h = y;
            page = keep; y = keepY; bottom = keepBottom;
            return h;
        }

        void Space(float height)
        {
            if (y + height > bottom && y > top) NewPage();
        }

        void Flow(RenderObject o, float x, float width, Style ambient)
        {
            y += o.Style.Spacing.Top.Points;
            switch (o)
            {
                case RenderTable t: FlowTable(t, x, width, ambient); break;
                case RenderArea a:
                    foreach (RenderObject child in a.Children) Flow(child, x, width, Chain(o.Style, ambient));
                    break;
                case RenderEmpty e:
                    Space(e.Height.Points);
                    y += e.Height.Points;
                    break;
                case RenderText t: FlowText(t.Text, ResolvedStyle.From(o.Style, ambient), x, width); break;
                case RenderParagraph p:
                    // The whole paragraph takes the style of its first content run, so later runs
                    // lose their own font and alignment. The library styles each run of a
                    // paragraph separately.
                    Style first = p.Content.Count > 0 ? p.Content[0].Style : null;
                    FlowText(Expressions.Expand(p.Text, null, doc.DataSchema), ResolvedStyle.From(first, o.Style, ambient), x, width);
                    break;
            }
            if (!ReferenceEquals(o, doc.PageLayout.PageHeader)) y += o.Style.Spacing.Bottom.Points;
        }

        static Style Chain(Style inner, Style outer)
        {
            // A style whose values come from inner, then outer.
            var s = new Style { Parents = outer };
            if (inner.OwnFont != null) s.Font = inner.OwnFont;
            if (inner.OwnBold.HasValue) s.FontBold = inner.OwnBold.Value;
            if (inner.OwnItalic.HasValue) s.FontItalic = inner.OwnItalic.Value;
            if (inner.OwnAlign.HasValue) s.TextAlignHorz = inner.OwnAlign.Value;
            if (inner.OwnBack.HasValue) s.BackColor = inner.OwnBack.Value;
            return s;
        }

        static StringFormat Format(AlignHorzEnum align)
        {
            var f = new StringFormat(StringFormat.GenericDefault);
            f.Alignment = align == AlignHorzEnum.Center ? StringAlignment.Center : align == AlignHorzEnum.Right ? StringAlignment.Far : StringAlignment.Near;
            f.LineAlignment = StringAlignment.Near;
            f.FormatFlags |= StringFormatFlags.NoClip;
            return f;
        }

        void FlowText(string text, ResolvedStyle style, float x, float width)
        {
            float lineHeight = Measure.LineHeight(style.Font);
            List<string> lines = TextLines.Break(text ?? "", width, s => Measure.Width(s, style.Font), true);
            if (lines.Count == 0) lines.Add("");
            StringFormat format = Format(style.Align);
            foreach (string line in lines)
            {
                Space(lineHeight);
                if (!style.Back.IsEmpty) page.Ops.Add(new BoxOp { Rect = new RectangleF(x, y, width, lineHeight), Fill = style.Back });
                // Text is always drawn black in this stub, whatever its style says. The library
                // draws text in the colour its style gives.
                page.Ops.Add(new TextOp { Text = line, Font = style.Font, Color = Color.Black, Rect = new RectangleF(x, y, width, lineHeight + 1), Format = format });
                y += lineHeight;
            }
        }

        // ---- tables ----

        sealed class RowInstance
        {
            public int Template;
            public Expressions.Scope Scope;
            public bool Header;
        }

        void FlowTable(RenderTable t, float x, float width, Style ambient)
        {
            int cols = t.Cols.Count;
            if (cols == 0) return;
            float[] widths = new float[cols];
            float fixedWidth = 0; int free = 0;
            for (int c = 0; c < cols; c++)
            {
                if (t.Cols[c].WidthSet) fixedWidth += widths[c] = t.Cols[c].Width.Points;
                else free++;
            }
            float share = free > 0 ? Math.Max(0, width - fixedWidth) / free : 0;
            for (int c = 0; c < cols; c++) if (!t.Cols[c].WidthSet) widths[c] = share;

            var rows = new List<RowInstance>();
            Expand(t, 0, t.Rows.Count - 1, null, new HashSet<TableVectorGroup>(), rows);
            List<RowInstance> headers = rows.FindAll(r => r.Header);
            Style tableStyle = Chain(t.Style, ambient);
            for (int i = 0; i < rows.Count; i++)
            {
                RowInstance row = rows[i];
                if (doc.IsCancelled) return;
                float h = RowHeight(t, row, widths, tableStyle);
                if (h <= 0) continue;
                // A heading row keeps the row after it on its page.
                float keep = row.Header && i + 1 < rows.Count && !rows[i + 1].Header ? RowHeight(t, rows[i + 1], widths, tableStyle) : 0;
                if (y + h + keep > bottom && y > top)
                {
                    NewPage();
                    if (!row.Header)
                        foreach (RowInstance hr in headers) DrawRow(t, hr, widths, x, RowHeight(t, hr, widths, tableStyle), tableStyle);
                }
                DrawRow(t, row, widths, x, h, tableStyle);
            }
        }

        /// <summary>The rows of a range as they print: bound groups repeat once per record, or once
        /// per group of records when the binding groups them.</summary>
        void Expand(RenderTable t, int from, int to, Expressions.Scope scope, HashSet<TableVectorGroup> open, List<RowInstance> output)
        {
            int r = from;
            while (r <= to)
            {
                TableVectorGroup g = null;
                foreach (TableVectorGroup candidate in t.RowGroups.Items)
                {
                    if (!candidate.Bound || open.Contains(candidate) || candidate.Start != r || candidate.End > to) continue;
                    if (g == null || candidate.Count > g.Count) g = candidate;
                }
                if (g == null)
                {
                    bool header = t.RowGroups.Items.Exists(x => x.PageHeader && r >= x.Start && r <= x.End);
                    output.Add(new RowInstance { Template = r, Scope = scope, Header = header });
                    r++;
                    continue;
                }
                open.Add(g);
                foreach (Expressions.Scope inner in Expressions.Scopes(g.DataBinding, scope, doc.DataSchema))
                    Expand(t, g.Start, g.End, inner, open, output);
                open.Remove(g);
                r = g.End + 1;
            }
        }

        ResolvedStyle CellStyle(RenderTable t, int row, int col, TableCell cell, Style tableStyle)
            => ResolvedStyle.From(cell?.Style, t.Rows[row].Style, t.Cols[col].Style, t.CellStyle, tableStyle);

        float RowHeight(RenderTable t, RowInstance row, float[] widths, Style tableStyle)
        {
            float h = 0;
            bool any = false;
            for (int c = 0; c < widths.Length; c++)
            {
                if (!t.Cells.Items.TryGetValue((row.Template, c), out TableCell cell)) continue;
                any = true;
                ResolvedStyle s = CellStyle(t, row.Template, c, cell, tableStyle);
                string text = Expressions.Expand(cell.Text, row.Scope, doc.DataSchema);
                float th = string.IsNullOrEmpty(text) ? Measure.LineHeight(s.Font)
                    : Measure.Height(text, s.Font, widths[c] - 2 * CellPadX - 2, Format(s.Align));
                h = Math.Max(h, th + 2 * CellPadY);
            }
            return any ? h : 0;
        }

        void DrawRow(RenderTable t, RowInstance row, float[] widths, float x, float h, Style tableStyle)
        {
            float cx = x;
            for (int c = 0; c < widths.Length; c++)
            {
                t.Cells.Items.TryGetValue((row.Template, c), out TableCell cell);
                ResolvedStyle s = CellStyle(t, row.Template, c, cell, tableStyle);
                var rect = new RectangleF(cx, y, widths[c], h);
                if (!s.Back.IsEmpty) page.Ops.Add(new BoxOp { Rect = rect, Fill = s.Back });
                if (cell != null)
                {
                    string text = Expressions.Expand(cell.Text, row.Scope, doc.DataSchema);
                    // Cell text is also drawn black whatever the cell style says, as in FlowText,
                    // unlike the library.
                    if (!string.IsNullOrEmpty(text))
                        page.Ops.Add(new TextOp
                        {
                            Text = text,
                            Font = s.Font,
                            Color = Color.Black,
                            Rect = new RectangleF(cx + CellPadX, y + CellPadY, Math.Max(1, widths[c] - 2 * CellPadX), h - CellPadY),
                            Format = Format(s.Align)
                        });
                }
                cx += widths[c];
            }
            y += h;
        }
    }
}
