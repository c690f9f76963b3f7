// Stand-in for the ComponentOne grid's rows and columns (C1.Win.C1FlexGrid.RowCol, Row, Column,
// RowColCollection, RowCollection, ColumnCollection, Node): the grid's cell matrix is held by its rows,
// each row keeping the values, styles, user data and check states of its cells by column.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace C1.Win.C1FlexGrid
{
    /// <summary>What a row holds for one of its cells besides nothing.</summary>
    internal sealed class Cell
    {
        public object Value;
        public CellStyle Style;
        public object UserData;
        public CheckEnum Check;
        public bool IsEmpty => Value == null && Style == null && UserData == null && Check == CheckEnum.None;
    }

    public abstract class RowCol
    {
        internal C1FlexGrid _grid;
        internal int _index = -1;
        private bool _visible = true;
        private bool _allowEditing = true;
        private CellStyle _style;

        internal RowCol(C1FlexGrid grid) { _grid = grid; }

        internal C1FlexGrid Grid => _grid;
        public int Index => _index;
        public object UserData { get; set; }

        public bool Visible
        {
            get => _visible;
            set { if (_visible != value) { _visible = value; _grid?.LayoutChanged(); } }
        }

        public bool AllowEditing { get => _allowEditing; set => _allowEditing = value; }

        /// <summary>The custom style of the whole row or column (made on first use).</summary>
        public CellStyle Style
        {
            get => _style ?? (_style = new CellStyle(_grid, null));
            set { _style = value; _grid?.Invalidate(); }
        }

        /// <summary>A new style, starting from the current one, given to the whole row or column.</summary>
        public CellStyle StyleNew
        {
            get
            {
                _style = _style != null ? _style.Clone(null) : new CellStyle(_grid, null);
                return _style;
            }
        }

        internal CellStyle StyleOrNull => _style;
    }

    public class Row : RowCol
    {
        internal Dictionary<Column, Cell> _cells;
        internal object _dataItem;
        internal bool _bound;
        internal bool _selected;
        internal bool _subtotal;
        private int _height = -1;
        private Node _node;

        internal Row(C1FlexGrid grid) : base(grid) { }

        /// <summary>The height in pixels; -1 uses the collection's DefaultSize.</summary>
        public int Height
        {
            get => _height;
            set { _height = value; _grid?.LayoutChanged(); }
        }

        public int HeightDisplay
        {
            get => !Visible ? 0 : _height >= 0 ? _height : (_grid?.Rows.DefaultSize ?? 20);
            set => Height = value;
        }

        /// <summary>True for a subtotal or outline row.</summary>
        public bool IsNode
        {
            get => _node != null;
            set
            {
                if (value && _node == null) _node = new Node(this, 0);
                else if (!value) _node = null;
                _grid?.LayoutChanged();
            }
        }

        /// <summary>The outline node of this row (made on first use, which makes the row a node).</summary>
        public Node Node
        {
            get { if (_node == null) IsNode = true; return _node; }
        }

        internal Node NodeOrNull => _node;

        /// <summary>Visible and not hidden inside a collapsed outline node.</summary>
        public bool IsVisible => Visible && (_grid == null || !_grid.IsInsideCollapsedNode(this));

        public bool Selected
        {
            get => _selected;
            set { if (_selected != value) { _selected = value; _grid?.Invalidate(); } }
        }

        public object this[int col]
        {
            get => _grid.GetData(_index, col);
            set => _grid.SetData(_index, col, value);
        }

        public object this[string colName]
        {
            get => _grid.GetData(_index, colName);
            set => _grid.SetData(_index, colName, value);
        }

        internal Cell GetCell(Column col, bool create)
        {
            if (_cells != null && _cells.TryGetValue(col, out var cell)) return cell;
            if (!create) return null;
            if (_cells == null) _cells = new Dictionary<Column, Cell>();
            cell = new Cell();
            _cells[col] = cell;
            return cell;
        }
    }

    public class Column : RowCol
    {
        private string _name;
        private string _caption;
        private int _width = -1;
        private Type _dataType;
        private string _format;
        private TextAlignEnum? _textAlign;
        private IDictionary _dataMap;
        internal PropertyDescriptor _property;
        internal string _dataField;

        internal Column(C1FlexGrid grid) : base(grid) { }

        /// <summary>The key by which code finds the column (Cols["Amount"], grid[r, "Amount"]).</summary>
        public string Name
        {
            get => _name ?? (_property != null ? _property.Name : null);
            set => _name = value;
        }

        /// <summary>The header text, shown in the first fixed row.</summary>
        public string Caption
        {
            get => _caption ?? Name ?? "";
            set { _caption = value; _grid?.Invalidate(); }
        }

        internal string CaptionOrNull => _caption;

        /// <summary>The width in pixels; -1 uses the collection's DefaultSize.</summary>
        public int Width
        {
            get => _width;
            set { _width = value; _grid?.LayoutChanged(); }
        }

        internal int WidthDisplay
        {
            get => !Visible ? 0 : _width >= 0 ? _width : (_grid?.Cols.DefaultSize ?? 85);
            set => Width = value;
        }

        /// <summary>The type the column's values are converted to when they are set.</summary>
        public Type DataType
        {
            get => _dataType;
            set { _dataType = value; _grid?.Invalidate(); }
        }

        /// <summary>A .NET format string used to show the values (GetDataDisplay).</summary>
        public string Format
        {
            get => _format;
            set { _format = value; _grid?.Invalidate(); }
        }

        public TextAlignEnum TextAlign
        {
            get => _textAlign ?? TextAlignEnum.GeneralCenter;
            set { _textAlign = value; _grid?.Invalidate(); }
        }

        internal bool HasTextAlign => _textAlign.HasValue;

        public TextAlignEnum TextAlignFixed { get; set; } = TextAlignEnum.LeftCenter;

        /// <summary>Maps stored keys to shown values; editing the column offers the values in a list.</summary>
        public IDictionary DataMap
        {
            get => _dataMap;
            set { _dataMap = value; _grid?.Invalidate(); }
        }

        private Control _editor;

        /// <summary>A control used to edit the column's cells instead of the built-in text box; the
        /// grid hosts it (hidden) and shows it over the cell being edited.</summary>
        public Control Editor
        {
            get => _editor;
            set { _editor = value; _grid?.AdoptEditor(value); }
        }

        /// <summary>"a|b|c": the choices offered by a drop-down list when editing.</summary>
        public string ComboList { get; set; }

        /// <summary>The order Sort(SortFlags.UseColSort, ...) gives this column.</summary>
        public SortFlags Sort { get; set; }

        public AllowFiltering AllowFiltering { get; set; }

        internal AllowSortingEnum AllowSorting { get; set; } = AllowSortingEnum.SingleColumn;

        public override string ToString() => Name ?? Caption;
    }

    /// <summary>Outline information of a node row (subtotals, trees).</summary>
    public class Node
    {
        private int _level;
        private bool _collapsed;

        internal Node(Row row, int level) { Row = row; _level = level; }

        public Row Row { get; }

        public int Level
        {
            get => _level;
            set { _level = value; Row.Grid?.LayoutChanged(); }
        }

        internal bool Collapsed
        {
            get => _collapsed;
            set { _collapsed = value; Row.Grid?.LayoutChanged(); }
        }
    }

    public abstract class RowColCollection
    {
        internal C1FlexGrid _grid;
        internal int _fixed;
        private int _frozen;
        private int _defaultSize;

        internal RowColCollection(C1FlexGrid grid, int defaultSize) { _grid = grid; _defaultSize = defaultSize; }

        public abstract int Count { get; set; }

        internal abstract void StructureChanged();

        /// <summary>How many leading rows (columns) are headers rather than data.</summary>
        public int Fixed
        {
            get => _fixed;
            set { _fixed = Math.Max(0, value); if (_grid != null && Count < _fixed) Count = _fixed; StructureChanged(); }
        }

        /// <summary>How many data rows (columns) after the fixed ones stay in place when scrolling.</summary>
        public int Frozen
        {
            get => _frozen;
            set { _frozen = Math.Max(0, value); _grid?.LayoutChanged(); }
        }

        /// <summary>The height (width) in pixels of a row (column) whose own size is not set.</summary>
        public int DefaultSize
        {
            get => _defaultSize;
            set { _defaultSize = value; _grid?.LayoutChanged(); }
        }

        public int MaxSize { get; set; }
    }

    public class RowCollection : RowColCollection, IEnumerable
    {
        internal readonly List<Row> _list = new List<Row>();
        private readonly bool _snapshot;

        internal RowCollection(C1FlexGrid grid) : base(grid, 20) { }

        internal override void StructureChanged() => _grid?.RowsChanged();

        private RowCollection(List<Row> rows) : base(null, 20) { _list = rows; _snapshot = true; }

        /// <summary>The number of rows, fixed rows included; setting it adds empty rows or drops rows at the end
        /// (before the new-row template of an AllowAddNew grid, which stays last: 10 then gives 11).</summary>
        public override int Count
        {
            get => _list.Count;
            set
            {
                CheckOwned();
                value = Math.Max(0, value);
                Row template = _grid.HasNewRowTemplate && _list.Count > _fixed ? _list[_list.Count - 1] : null;
                if (value == _list.Count - (template != null ? 1 : 0)) return;
                _grid.FinishEditing(true);
                if (template != null) _list.RemoveAt(_list.Count - 1);
                if (_fixed > value) _fixed = value;
                while (_list.Count > value) { var r = _list[_list.Count - 1]; r._index = -1; r._grid = null; _list.RemoveAt(_list.Count - 1); }
                while (_list.Count < value) { var r = new Row(_grid) { _index = _list.Count }; _list.Add(r); }
                if (template != null) { template._index = _list.Count; _list.Add(template); }
                _grid.RowsChanged();
            }
        }

        public Row this[int index] => _list[index];

        /// <summary>Appends an empty row (before the new-row template of an AllowAddNew grid).</summary>
        public Row Add() => _grid.HasNewRowTemplate && _list.Count > _fixed ? Insert(_list.Count - 1) : Append();

        internal Row Append()
        {
            CheckOwned();
            _grid.FinishEditing(true);
            var row = new Row(_grid) { _index = _list.Count };
            _list.Add(row);
            _grid.RowsChanged();
            return row;
        }

        /// <summary>Appends <paramref name="count"/> empty rows and returns the last one.</summary>
        public Row Add(int count)
        {
            Row last = null;
            for (int i = 0; i < count; i++) last = Add();
            return last;
        }

        public Row Insert(int index)
        {
            CheckOwned();
            _grid.FinishEditing(true);
            var row = new Row(_grid);
            _list.Insert(index, row);
            Renumber(index);
            _grid.RowsChanged();
            return row;
        }

        /// <summary>Appends a node (outline) row of the given level.</summary>
        public Node AddNode(int level)
        {
            var row = Add();
            row.IsNode = true;
            row.Node.Level = level;
            return row.Node;
        }

        public void Remove(int index) => RemoveRange(index, 1);

        public void Remove(Row row)
        {
            if (row != null && row._grid == _grid && row._index >= 0) RemoveRange(row._index, 1);
        }

        public void RemoveRange(int index, int count)
        {
            CheckOwned();
            if (index < 0 || count < 0 || index + count > _list.Count) throw new ArgumentOutOfRangeException(nameof(index));
            // the new-row template of an AllowAddNew grid stays
            if (_grid.HasNewRowTemplate && index + count == _list.Count && index + count > _fixed) count--;
            if (count == 0) return;
            _grid.FinishEditing(true);
            for (int i = index; i < index + count; i++) { _list[i]._index = -1; _list[i]._grid = null; }
            _list.RemoveRange(index, count);
            Renumber(index);
            _grid.RowsChanged();
        }

        /// <summary>The rows that are selected (a copy: removing rows while walking it is safe).</summary>
        public RowCollection Selected
        {
            get
            {
                var sel = new List<Row>();
                if (_grid != null) sel.AddRange(_grid.SelectedRows());
                return new RowCollection(sel);
            }
        }

        public IEnumerator GetEnumerator() => new List<Row>(_list).GetEnumerator();

        internal void Renumber(int from)
        {
            for (int i = from; i < _list.Count; i++) _list[i]._index = i;
        }

        internal void Reorder(List<Row> rows)
        {
            _list.Clear();
            _list.AddRange(rows);
            Renumber(0);
        }

        private void CheckOwned()
        {
            if (_snapshot) throw new InvalidOperationException("This row collection is a copy of the selected rows.");
        }
    }

    public class ColumnCollection : RowColCollection, IEnumerable
    {
        internal readonly List<Column> _list = new List<Column>();

        internal ColumnCollection(C1FlexGrid grid) : base(grid, 85) { }

        internal override void StructureChanged() => _grid?.ColsChanged();

        /// <summary>The number of columns, fixed columns included; setting it adds or drops columns at the end.</summary>
        public override int Count
        {
            get => _list.Count;
            set
            {
                value = Math.Max(0, value);
                if (value == _list.Count) return;
                _grid.FinishEditing(true);
                if (_fixed > value) _fixed = value;
                while (_list.Count > value) { var c = _list[_list.Count - 1]; c._index = -1; _list.RemoveAt(_list.Count - 1); }
                while (_list.Count < value) _list.Add(new Column(_grid) { _index = _list.Count });
                _grid.ColsChanged();
            }
        }

        public Column this[int index] => _list[index];

        /// <summary>The column with that name (exact first, then ignoring case), or null.</summary>
        public Column this[string name]
        {
            get
            {
                int i = IndexOf(name);
                return i < 0 ? null : _list[i];
            }
        }

        internal int IndexOf(string name)
        {
            if (name == null) return -1;
            for (int i = 0; i < _list.Count; i++) if (_list[i].Name == name) return i;
            for (int i = 0; i < _list.Count; i++)
                if (string.Equals(_list[i].Name, name, StringComparison.OrdinalIgnoreCase)) return i;
            return -1;
        }

        public IEnumerator GetEnumerator() => new List<Column>(_list).GetEnumerator();

        internal void Renumber(int from)
        {
            for (int i = from; i < _list.Count; i++) _list[i]._index = i;
        }

        internal void Reorder(List<Column> cols)
        {
            _list.Clear();
            _list.AddRange(cols);
            Renumber(0);
        }
    }
}
