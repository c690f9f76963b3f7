// Stand-in for the ComponentOne grid's styles (C1.Win.C1FlexGrid.CellStyle, CellStyleCollection) and
// cell ranges (CellRange): named styles with colours, font and alignment that the grid paints with.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;

namespace C1.Win.C1FlexGrid
{
    /// <summary>A set of display attributes; unset attributes (empty colour, null font, null
    /// alignment) are taken from the style below it (cell, row, column, then the grid's base styles).</summary>
    public class CellStyle
    {
        internal C1FlexGrid _grid;
        private Color _back = Color.Empty, _fore = Color.Empty;
        private Font _font;
        private TextAlignEnum? _align;
        private string _format;

        internal CellStyle(C1FlexGrid grid, string name) { _grid = grid; Name = name; }

        public string Name { get; }
        public Color BackColor { get => _back; set { _back = value; Changed(); } }
        public Color ForeColor { get => _fore; set { _fore = value; Changed(); } }
        public Font Font { get => _font; set { _font = value; Changed(); } }
        public TextAlignEnum TextAlign { get => _align ?? TextAlignEnum.GeneralCenter; set { _align = value; Changed(); } }
        internal string Format { get => _format; set { _format = value; Changed(); } }

        internal bool HasTextAlign => _align.HasValue;

        /// <summary>Copies the attributes that are set in <paramref name="other"/> onto this style.</summary>
        internal void MergeFrom(CellStyle other)
        {
            if (other == null) return;
            if (!other._back.IsEmpty) _back = other._back;
            if (!other._fore.IsEmpty) _fore = other._fore;
            if (other._font != null) _font = other._font;
            if (other._align.HasValue) _align = other._align;
            if (other._format != null) _format = other._format;
        }

        internal CellStyle Clone(string name)
        {
            var s = new CellStyle(_grid, name);
            s.MergeFrom(this);
            return s;
        }

        /// <summary>Reads "Name:Value;..." pairs as written in a StyleInfo or ColumnInfo layout string.</summary>
        internal void ParseDefinition(string text)
        {
            foreach (var pair in LayoutStrings.SplitPairs(text, ';'))
            {
                string v = pair.Value;
                switch (pair.Key.ToLowerInvariant())
                {
                    case "backcolor": _back = LayoutStrings.ParseColor(v); break;
                    case "forecolor": _fore = LayoutStrings.ParseColor(v); break;
                    case "textalign":
                        if (Enum.TryParse(v, true, out TextAlignEnum a)) _align = a;
                        break;
                    case "format": _format = v; break;
                    case "font": _font = LayoutStrings.ParseFont(v); break;
                }
            }
        }

        private void Changed() => _grid?.Invalidate();
    }

    /// <summary>The grid's styles: the built-in ones and those the code adds by name.</summary>
    public class CellStyleCollection : IEnumerable<CellStyle>
    {
        private readonly C1FlexGrid _grid;
        private readonly List<CellStyle> _list = new List<CellStyle>();

        internal CellStyleCollection(C1FlexGrid grid)
        {
            _grid = grid;
            foreach (CellStyleEnum e in new[] { CellStyleEnum.Normal, CellStyleEnum.Alternate, CellStyleEnum.Fixed,
                CellStyleEnum.Highlight, CellStyleEnum.Focus, CellStyleEnum.Editor, CellStyleEnum.Disabled, CellStyleEnum.Subtotal0 })
                _list.Add(new CellStyle(grid, e.ToString()));
            Normal.BackColor = SystemColors.Window;
            Normal.ForeColor = SystemColors.WindowText;
            Normal.TextAlign = TextAlignEnum.GeneralCenter;
            Fixed.BackColor = SystemColors.Control;
            Fixed.ForeColor = SystemColors.ControlText;
            Highlight.BackColor = SystemColors.Highlight;
            Highlight.ForeColor = SystemColors.HighlightText;
            Disabled.ForeColor = SystemColors.GrayText;
            Subtotal0.BackColor = Color.FromArgb(235, 235, 235);
            Subtotal0.Font = null;
        }

        public CellStyle Normal => this[CellStyleEnum.Normal];
        public CellStyle Highlight => this[CellStyleEnum.Highlight];
        internal CellStyle Alternate => this[CellStyleEnum.Alternate];
        internal CellStyle Fixed => this[CellStyleEnum.Fixed];
        internal CellStyle Disabled => this[CellStyleEnum.Disabled];

        internal CellStyle Subtotal0 => this[CellStyleEnum.Subtotal0];

        public CellStyle this[CellStyleEnum style] => this[style == CellStyleEnum.Standard ? "Normal" : style.ToString()];

        /// <summary>The style of that name (names compare without case), or null.</summary>
        public CellStyle this[string name]
        {
            get
            {
                if (name == null) return null;
                if (string.Equals(name, "Standard", StringComparison.OrdinalIgnoreCase)) name = "Normal";
                foreach (var s in _list)
                    if (string.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase)) return s;
                return null;
            }
        }

        /// <summary>Adds a style of that name, or returns the one already there.</summary>
        public CellStyle Add(string name)
        {
            var s = this[name];
            if (s != null) return s;
            s = new CellStyle(_grid, name);
            _list.Add(s);
            return s;
        }

        public IEnumerator<CellStyle> GetEnumerator() => _list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => _list.GetEnumerator();
    }

    /// <summary>A rectangular block of cells of one grid.</summary>
    public struct CellRange
    {
        private readonly C1FlexGrid _grid;
        internal int r1, c1, r2, c2;

        internal CellRange(C1FlexGrid grid, int row1, int col1, int row2, int col2)
        {
            _grid = grid; r1 = row1; c1 = col1; r2 = row2; c2 = col2;
        }

        internal int TopRow => Math.Min(r1, r2);
        internal int BottomRow => Math.Max(r1, r2);
        internal int LeftCol => Math.Min(c1, c2);
        internal int RightCol => Math.Max(c1, c2);
        internal bool IsValid => _grid != null && r1 >= 0 && c1 >= 0 && r2 >= 0 && c2 >= 0;

        internal bool Contains(int row, int col) =>
            IsValid && row >= TopRow && row <= BottomRow && col >= LeftCol && col <= RightCol;

        /// <summary>The custom style of the top-left cell; setting it sets every cell of the range.</summary>
        internal CellStyle Style
        {
            get => IsValid ? _grid.GetCellStyle(TopRow, LeftCol) : null;
            set
            {
                if (!IsValid) return;
                for (int r = TopRow; r <= BottomRow; r++)
                    for (int c = LeftCol; c <= RightCol; c++) _grid.SetCellStyle(r, c, value);
            }
        }

        /// <summary>A new style, starting from the range's current one, given to every cell of the range.</summary>
        public CellStyle StyleNew
        {
            get
            {
                if (!IsValid) return null;
                var current = Style;
                var s = current != null ? current.Clone(null) : new CellStyle(_grid, null);
                Style = s;
                return s;
            }
        }
    }
}
