// Stand-in for ComponentOne's C1.C1Preview render objects (not available here): text,
// paragraphs, empty space, areas that hold other objects, and tables with cells, rows, columns
// and row groups (a group may repeat as a page header or repeat once per record it is bound to).
using System;
using System.Collections.Generic;
using System.Linq;

namespace C1.C1Preview
{
    public class RenderObject
    {
        public Style Style { get; } = new Style();
    }

    public class RenderObjectCollection : List<RenderObject>
    {
        public new int Add(RenderObject item)
        {
            base.Add(item);
            return Count - 1;
        }
    }

    public class RenderText : RenderObject
    {
        public RenderText() { }
        public RenderText(string text) { Text = text; }
        public string Text { get; set; } = "";
    }

    public class RenderEmpty : RenderObject
    {
        public RenderEmpty() { }
        public RenderEmpty(Unit height) { Height = height; }
        public Unit Height { get; set; }
    }

    public class RenderArea : RenderObject
    {
        public RenderObjectCollection Children { get; } = new RenderObjectCollection();
    }

    public class ParagraphText
    {
        public ParagraphText() { }
        public ParagraphText(string text) { Text = text; }
        public string Text { get; set; } = "";
        public Style Style { get; } = new Style();
    }

    public class ParagraphObjectsCollection : List<ParagraphText>
    {
        public new int Add(ParagraphText item)
        {
            base.Add(item);
            return Count - 1;
        }

        public void AddText(string text) { base.Add(new ParagraphText(text)); }
    }

    public class RenderParagraph : RenderObject
    {
        public ParagraphObjectsCollection Content { get; } = new ParagraphObjectsCollection();

        /// <summary>The paragraph's text; setting it replaces the content with that text.</summary>
        public string Text
        {
            get => string.Concat(Content.Select(p => p.Text));
            set
            {
                Content.Clear();
                Content.AddText(value ?? "");
            }
        }
    }

    public class TableCell
    {
        public string Text { get; set; } = "";
        public Style Style { get; } = new Style();
    }

    public class TableCellCollection
    {
        internal readonly Dictionary<(int row, int col), TableCell> Items = new Dictionary<(int, int), TableCell>();
        readonly RenderTable table;
        internal TableCellCollection(RenderTable table) { this.table = table; }

        public TableCell this[int row, int col]
        {
            get
            {
                if (!Items.TryGetValue((row, col), out TableCell cell))
                {
                    Items[(row, col)] = cell = new TableCell();
                    table.Rows.EnsureCount(row + 1);
                    table.Cols.EnsureCount(col + 1);
                }
                return cell;
            }
        }
    }

    public class TableRow
    {
        public Style Style { get; } = new Style();
    }

    public class TableCol
    {
        public Style Style { get; } = new Style();
        public Unit Width { get; set; }
        internal bool WidthSet => Width.Value > 0;
    }

    public class TableRowCollection
    {
        internal readonly List<TableRow> Items = new List<TableRow>();
        readonly RenderTable table;
        internal TableRowCollection(RenderTable table) { this.table = table; }

        public TableRow this[int index]
        {
            get
            {
                EnsureCount(index + 1);
                return Items[index];
            }
        }

        public int Count => Items.Count;

        internal void EnsureCount(int count)
        {
            while (Items.Count < count) Items.Add(new TableRow());
        }

        /// <summary>Inserts empty rows; the cells and groups at and below index move down.</summary>
        public void Insert(int index, int count)
        {
            EnsureCount(index);
            for (int i = 0; i < count; i++) Items.Insert(index, new TableRow());
            var moved = table.Cells.Items.ToList();
            table.Cells.Items.Clear();
            foreach (var pair in moved)
                table.Cells.Items[(pair.Key.row >= index ? pair.Key.row + count : pair.Key.row, pair.Key.col)] = pair.Value;
            foreach (TableVectorGroup g in table.RowGroups.Items)
            {
                if (g.Start >= index) g.Start += count;
                else if (g.Start + g.Count > index) g.Count += count;
            }
        }
    }

    public class TableColCollection
    {
        internal readonly List<TableCol> Items = new List<TableCol>();

        public TableCol this[int index]
        {
            get
            {
                EnsureCount(index + 1);
                return Items[index];
            }
        }

        public int Count => Items.Count;

        internal void EnsureCount(int count)
        {
            while (Items.Count < count) Items.Add(new TableCol());
        }
    }

    /// <summary>A run of rows: repeated at the top of each page (PageHeader), or once per record
    /// (or per group of records) of the data it is bound to.</summary>
    public class TableVectorGroup
    {
        internal TableVectorGroup(int start, int count) { Start = start; Count = count; }
        internal int Start;
        internal int Count;
        public bool PageHeader { get; set; }
        public SplitBehaviorEnum SplitBehavior { get; set; }
        public DataBinding.DataBinding DataBinding { get; } = new DataBinding.DataBinding();
        internal bool Bound => DataBinding.DataSource != null;
        internal int End => Start + Count - 1;
    }

    public class TableVectorGroupCollection
    {
        internal readonly List<TableVectorGroup> Items = new List<TableVectorGroup>();
        readonly RenderTable table;
        internal TableVectorGroupCollection(RenderTable table) { this.table = table; }

        public TableVectorGroup this[int start, int count]
        {
            get
            {
                TableVectorGroup g = Items.FirstOrDefault(x => x.Start == start && x.Count == count);
                if (g == null)
                {
                    Items.Add(g = new TableVectorGroup(start, count));
                    table.Rows.EnsureCount(start + count);
                }
                return g;
            }
        }
    }

    public class RenderTable : RenderObject
    {
        public RenderTable()
        {
            Rows = new TableRowCollection(this);
            Cols = new TableColCollection();
            Cells = new TableCellCollection(this);
            RowGroups = new TableVectorGroupCollection(this);
        }

        public TableCellCollection Cells { get; }
        public TableRowCollection Rows { get; }
        public TableColCollection Cols { get; }
        public TableVectorGroupCollection RowGroups { get; }
        public Style CellStyle { get; } = new Style();
    }
}
