// Stand-in for the ComponentOne grid's printing, outline and renderer objects (C1.Win.C1FlexGrid.
// GridPrinter with C1FlexGrid.PrintGrid, GridTree, GridRenderer, GridRendererOffice2007,
// GridRendererOffice2007Blue). Printing goes through System.Drawing.Printing: the visible columns and
// rows, page by page, with the caller's header and footer.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.Windows.Forms;

namespace C1.Win.C1FlexGrid
{
    /// <summary>Outline settings: the column that shows the node levels and how they are drawn.</summary>
    public class GridTree
    {
        private readonly C1FlexGrid _grid;
        private int _column = -1;
        private TreeStyleFlags _style = TreeStyleFlags.Complete;

        internal GridTree(C1FlexGrid grid) { _grid = grid; }

        public int Column
        {
            get => _column;
            set { _column = value; _grid.LayoutChanged(); }
        }

        public TreeStyleFlags Style
        {
            get => _style;
            set { _style = value; _grid.Invalidate(); }
        }

        /// <summary>Pixels of indentation per node level.</summary>
        internal int Indent => 12;
    }

    public class GridRenderer
    {
    }

    public class GridRendererOffice2007 : GridRenderer
    {
        /// <summary>The back colour of selected cells.</summary>
        public Color Highlight { get; set; }
    }

    public class GridRendererOffice2007Blue : GridRendererOffice2007
    {
    }

    /// <summary>The print settings of a grid and the document PrintGrid prints.</summary>
    public class GridPrinter
    {
        private readonly C1FlexGrid _grid;
        private PrintDocument _document;
        private PrintPreviewDialog _preview;
        internal string Header = "", Footer = "";
        internal bool FitToWidth;
        private int _nextRow, _page, _pages;

        internal GridPrinter(C1FlexGrid grid) { _grid = grid; }

        public Font HeaderFont { get; set; } = new Font("Arial", 12, FontStyle.Bold);
        public Font FooterFont { get; set; } = new Font("Arial", 8);

        /// <summary>The document that prints the grid's visible rows and columns.</summary>
        public PrintDocument PrintDocument
        {
            get
            {
                if (_document != null) return _document;
                _document = new PrintDocument();
                _document.BeginPrint += (s, e) => { _nextRow = 0; _page = 0; };
                _document.PrintPage += PrintPage;
                return _document;
            }
        }

        public PrintPreviewDialog PrintPreviewDialog
        {
            get
            {
                if (_preview == null) _preview = new PrintPreviewDialog { Width = 900, Height = 700 };
                return _preview;
            }
        }

        private List<int> PrintedCols()
        {
            var cols = new List<int>();
            for (int c = 0; c < _grid.Cols.Count; c++)
                if (_grid.Cols[c].Visible && _grid.Cols[c].WidthDisplay > 0) cols.Add(c);
            return cols;
        }

        private List<int> PrintedRows()
        {
            var rows = new List<int>();
            for (int r = _grid.Rows.Fixed; r < _grid.Rows.Count; r++)
                if (_grid.Rows[r].IsVisible) rows.Add(r);
            return rows;
        }

        private int RowHeight(int r) => Math.Max(14, _grid.Rows[r].HeightDisplay);

        private float BodyHeight(Rectangle margins) =>
            margins.Height - HeaderFont.GetHeight() - FooterFont.GetHeight() - 20 - HeaderRowsHeight();

        private int HeaderRowsHeight()
        {
            int h = 0;
            for (int r = 0; r < _grid.Rows.Fixed && r < _grid.Rows.Count; r++) if (_grid.Rows[r].Visible) h += RowHeight(r);
            return h;
        }

        private int CountPages(Rectangle area)
        {
            float body = BodyHeight(area);
            int pages = 1;
            float used = 0;
            foreach (int r in PrintedRows())
            {
                if (used + RowHeight(r) > body && used > 0) { pages++; used = 0; }
                used += RowHeight(r);
            }
            return pages;
        }

        private void PrintPage(object sender, PrintPageEventArgs e)
        {
            Graphics g = e.Graphics;
            Rectangle area = e.MarginBounds;
            if (_page == 0) _pages = CountPages(area);
            _page++;
            float y = area.Top;
            DrawBand(g, Header, HeaderFont, area, ref y);
            y += 6;
            List<int> cols = PrintedCols();
            float totalWidth = 0;
            foreach (int c in cols) totalWidth += _grid.Cols[c].WidthDisplay;
            float scale = FitToWidth && totalWidth > area.Width ? area.Width / totalWidth : 1f;
            Font font = _grid.Font;
            if (scale < 1f) font = new Font(font.FontFamily, Math.Max(5f, font.Size * scale), font.Style);

            for (int r = 0; r < _grid.Rows.Fixed && r < _grid.Rows.Count; r++)
                if (_grid.Rows[r].Visible) y = DrawRow(g, r, cols, area.Left, y, scale, font, true);

            List<int> rows = PrintedRows();
            float bottom = area.Bottom - FooterFont.GetHeight() - 8;
            while (_nextRow < rows.Count && (y + RowHeight(rows[_nextRow]) <= bottom || _nextRow == 0))
            {
                y = DrawRow(g, rows[_nextRow], cols, area.Left, y, scale, font, false);
                _nextRow++;
            }
            float fy = area.Bottom - FooterFont.GetHeight();
            DrawBand(g, Footer, FooterFont, area, ref fy);
            e.HasMorePages = _nextRow < rows.Count;
        }

        /// <summary>
        /// Each cell is drawn as black text on a grey, pale grey or blank fill with a silver
        /// border, and a checked box as the letter X. The grid's cell styles, colours and images
        /// are not printed here, whereas the library prints cells as the grid shows them.
        /// </summary>
        private float DrawRow(Graphics g, int r, List<int> cols, float x, float y, float scale, Font font, bool header)
        {
            float h = RowHeight(r);
            Row row = _grid.Rows[r];
            Font rowFont = row._subtotal ? new Font(font, FontStyle.Bold) : font;
            foreach (int c in cols)
            {
                float w = _grid.Cols[c].WidthDisplay * scale;
                var rect = new RectangleF(x, y, w, h);
                if (header || c < _grid.Cols.Fixed) g.FillRectangle(Brushes.Gainsboro, rect);
                else if (row._subtotal) g.FillRectangle(Brushes.WhiteSmoke, rect);
                string text;
                try
                {
                    CheckEnum check = header ? CheckEnum.None : _grid.GetCellCheck(r, c);
                    text = check != CheckEnum.None && _grid.IsBoolCell(r, c) ? (check == CheckEnum.Checked ? "X" : "")
                        : header || c < _grid.Cols.Fixed ? Convert.ToString(_grid.GetData(r, c), CultureInfo.CurrentCulture) : _grid.GetDataDisplay(r, c);
                }
                catch (Exception) { text = ""; }
                var sf = new StringFormat { LineAlignment = StringAlignment.Center, Trimming = StringTrimming.EllipsisCharacter, FormatFlags = StringFormatFlags.NoWrap };
                TextAlignEnum align = header || c < _grid.Cols.Fixed ? TextAlignEnum.LeftCenter : _grid.ResolveAlign(r, c);
                if (align == TextAlignEnum.RightCenter) sf.Alignment = StringAlignment.Far;
                else if (align == TextAlignEnum.CenterCenter) sf.Alignment = StringAlignment.Center;
                g.DrawString(text ?? "", rowFont, Brushes.Black, RectangleF.Inflate(rect, -2, 0), sf);
                g.DrawRectangle(Pens.Silver, rect.X, rect.Y, rect.Width, rect.Height);
                x += w;
            }
            return y + h;
        }

        /// <summary>Draws "left\tcenter\tright" text; {0} is the page number and {1} the page count.</summary>
        private void DrawBand(Graphics g, string text, Font font, Rectangle area, ref float y)
        {
            if (string.IsNullOrEmpty(text)) return;
            string[] parts = string.Format(CultureInfo.CurrentCulture, text.Replace("{0}", "\u0001").Replace("{1}", "\u0002").Replace("{", "{{").Replace("}", "}}")
                .Replace("\u0001", "{0}").Replace("\u0002", "{1}"), _page, _pages).Split('\t');
            var rect = new RectangleF(area.Left, y, area.Width, font.GetHeight() + 2);
            StringAlignment[] aligns = parts.Length == 1 ? new[] { StringAlignment.Near }
                : parts.Length == 2 ? new[] { StringAlignment.Near, StringAlignment.Far }
                : new[] { StringAlignment.Near, StringAlignment.Center, StringAlignment.Far };
            for (int i = 0; i < parts.Length && i < aligns.Length; i++)
                g.DrawString(parts[i], font, Brushes.Black, rect, new StringFormat { Alignment = aligns[i] });
            y += rect.Height;
        }
    }

    public partial class C1FlexGrid
    {
        public bool PrintGrid(string docName, PrintGridFlags flags) => PrintGrid(docName, flags, "", "");

        /// <summary>Prints the grid (after a print dialog, or into a preview dialog, as the flags say).
        /// Header and footer may hold tabs (left, centre, right parts), {0} for the page and {1} for the
        /// page count.</summary>
        public bool PrintGrid(string docName, PrintGridFlags flags, string header, string footer)
        {
            FinishEditing(false);
            GridPrinter p = PrintParameters;
            PrintDocument doc = p.PrintDocument;
            doc.DocumentName = string.IsNullOrEmpty(docName) ? Name : docName;
            p.Header = header ?? "";
            p.Footer = footer ?? "";
            p.FitToWidth = (flags & PrintGridFlags.FitToPageWidth) != 0;
            if ((flags & PrintGridFlags.ShowPreviewDialog) != 0)
            {
                PrintPreviewDialog preview = p.PrintPreviewDialog;
                preview.Document = doc;
                preview.Text = doc.DocumentName;
                preview.ShowDialog(FindForm());
                return true;
            }
            if ((flags & PrintGridFlags.ShowPrintDialog) != 0)
            {
                using (var dialog = new PrintDialog { Document = doc, UseEXDialog = true })
                    if (dialog.ShowDialog(FindForm()) != DialogResult.OK) return false;
            }
            doc.Print();
            return true;
        }
    }
}
