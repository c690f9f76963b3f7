// Stand-in for the ComponentOne grid control (C1.Win.C1FlexGrid.C1FlexGrid and C1FlexGridBase): a
// Windows Forms control that keeps a matrix of cells (rows, columns, fixed header rows and columns,
// typed column values, styles, user data, check states), shows it, and lets a person scroll, select
// and edit it. This file holds the cell matrix and its API; the drawing and input are in
// C1FlexGrid.View.cs, editing in C1FlexGrid.Editing.cs, binding, sorting, subtotals, filtering and
// files in C1FlexGrid.Data.cs. Written from the calls the parts make.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace C1.Win.C1FlexGrid
{
    /// <summary>
    /// C1FlexGridBase has an empty body in this stub, and every grid member is declared on
    /// C1FlexGrid. In the ComponentOne library, C1FlexGridBase carries most of the grid's members
    /// and C1FlexGrid inherits them, so code that holds a C1FlexGridBase reference sees none of
    /// them here.
    /// </summary>
    public class C1FlexGridBase : Control
    {
    }

    public partial class C1FlexGrid : C1FlexGridBase, ISupportInitialize
    {
        private readonly RowCollection _rows;
        private readonly ColumnCollection _cols;
        private readonly CellStyleCollection _styles;
        private int _row = -1, _col = -1, _rowSel = -1, _colSel = -1;
        private SelectionModeEnum _selectionMode = SelectionModeEnum.Default;
        private bool _redraw = true;
        private int _initCount;

        public C1FlexGrid()
        {
            _rows = new RowCollection(this);
            _cols = new ColumnCollection(this);
            _styles = new CellStyleCollection(this);
            Tree = new GridTree(this);
            PrintParameters = new GridPrinter(this);
            InitView();
            _cols.Count = 10;
            _cols.Fixed = 1;
            _rows.Count = 50;
            _rows.Fixed = 1;
        }

        // ----- structure -----

        public RowCollection Rows => _rows;
        public ColumnCollection Cols => _cols;
        public CellStyleCollection Styles => _styles;
        public GridTree Tree { get; }
        public GridPrinter PrintParameters { get; }

        /// <summary>The column layout, in the format described in LayoutStrings.cs.</summary>
        public string ColumnInfo
        {
            get => LayoutStrings.BuildColumnInfo(this);
            set => LayoutStrings.ApplyColumnInfo(this, value);
        }

        /// <summary>Style definitions, in the format described in LayoutStrings.cs.</summary>
        public string StyleInfo
        {
            // Reading StyleInfo always gives an empty string in this stub, so the style
            // definitions set through it cannot be read back. In the ComponentOne grid, the getter
            // returns a string that describes the grid's styles.
            get => "";
            set => LayoutStrings.ApplyStyleInfo(this, value);
        }

        public void BeginInit() { _initCount++; }

        public void EndInit()
        {
            if (_initCount > 0) _initCount--;
            LayoutChanged();
        }

        // ----- settings the stand-in keeps (most only change the look in the original) -----

        public bool AllowEditing { get; set; } = true;
        public bool AllowDelete { get; set; }
        private bool _allowAddNew;
        /// <summary>An unbound grid keeps a new-row template as its last row (counted in Rows.Count);
        /// editing it makes it a data row and adds the next template.</summary>
        public bool AllowAddNew
        {
            get => _allowAddNew;
            set
            {
                if (value == _allowAddNew) return;
                _allowAddNew = value;
                if (_boundList != null) return;
                if (value) _rows.Append();
                else if (_rows.Count > _rows.Fixed) _rows.RemoveRange(_rows.Count - 1, 1);
            }
        }
        internal bool HasNewRowTemplate => _allowAddNew && _boundList == null;
        /// <summary>Shows a filter button in each column header that hides rows by value.</summary>
        public bool AllowFiltering { get; set; }
        public AllowDraggingEnum AllowDragging { get; set; }
        public AllowResizingEnum AllowResizing { get; set; } = AllowResizingEnum.Columns;
        public AllowMergingEnum AllowMerging { get; set; }
        public AllowSortingEnum AllowSorting { get; set; } = AllowSortingEnum.SingleColumn;
        public bool AutoResize { get; set; }
        public bool AutoGenerateColumns { get; set; } = true;
        public AutoSearchEnum AutoSearch { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public FocusRectEnum FocusRect { get; set; } = FocusRectEnum.Light;
        public bool ShowCursor { get; set; }
        public DrawModeEnum DrawMode { get; set; }
        public KeyActionEnum KeyActionEnter { get; set; } = KeyActionEnum.MoveDown;
        public KeyActionEnum KeyActionTab { get; set; } = KeyActionEnum.None;
        public ShowSortPositionEnum ShowSortPosition { get; set; } = ShowSortPositionEnum.Auto;
        public ShowThemedHeadersEnum ShowThemedHeaders { get; set; }
        public SubtotalPositionEnum SubtotalPosition { get; set; }
        public HighLightEnum HighLight { get; set; }
        public GridRenderer Renderer { get; set; }
        public bool ShowErrors { get; set; }
        public string ClipSeparators { get; set; } = "\t\n";
        public ScrollFlags ScrollOptions { get; set; }
        public ClipboardCopyModeEnum ClipboardCopyMode { get; set; }

        private Util.BaseControls.BorderStyleEnum _borderStyle = Util.BaseControls.BorderStyleEnum.FixedSingle;
        public Util.BaseControls.BorderStyleEnum BorderStyle
        {
            get => _borderStyle;
            set { _borderStyle = value; LayoutChanged(); }
        }

        private bool _extendLastCol;
        public bool ExtendLastCol
        {
            get => _extendLastCol;
            set { _extendLastCol = value; LayoutChanged(); }
        }

        private ScrollBars _scrollBars = ScrollBars.Both;
        public ScrollBars ScrollBars
        {
            get => _scrollBars;
            set { _scrollBars = value; LayoutChanged(); }
        }

        /// <summary>False while code fills the grid: drawing waits until it is set back to true.</summary>
        public bool Redraw
        {
            get => _redraw;
            set { _redraw = value; if (value) LayoutChanged(); }
        }

        // ----- events -----

        public event RowColEventHandler BeforeEdit;
        public event RowColEventHandler StartEdit;
        public event RowColEventHandler SetupEditor;
        public event ValidateEditEventHandler ValidateEdit;
        public event RowColEventHandler AfterEdit;
        public event RowColEventHandler CellChanged;
        public event RowColEventHandler CellChecked;
        public event RowColEventHandler ComboCloseUp;
        public event EventHandler EnterCell;
        public event EventHandler LeaveCell;
        public event RangeEventHandler BeforeRowColChange;
        public event RangeEventHandler AfterRowColChange;
        public event RangeEventHandler AfterSelChange;
        public event OwnerDrawCellEventHandler OwnerDrawCell;
        public event GetErrorInfoEventHandler GetCellErrorInfo;
        /// <summary>
        /// BeforeSort is internal in this stub, so only code inside this assembly can subscribe to
        /// it. In the ComponentOne grid it is a public event, like AfterSort.
        /// </summary>
        internal event SortColEventHandler BeforeSort;
        public event SortColEventHandler AfterSort;
        public event EventHandler AfterFilter;
        public event ListChangedEventHandler AfterDataRefresh;
        public event BeforeMouseDownEventHandler BeforeMouseDown;

        // ----- cell values -----

        public object this[int row, int col]
        {
            get => GetData(row, col);
            set => SetData(row, col, value);
        }

        public object this[int row, string colName]
        {
            get => GetData(row, colName);
            set => SetData(row, colName, value);
        }

        public object GetData(int row, string colName) => GetData(row, ColIndex(colName));

        public object GetData(int row, int col)
        {
            CheckCell(row, col);
            Row r = _rows._list[row];
            Column c = _cols._list[col];
            if (row == 0 && _rows.Fixed > 0) return c.CaptionOrNull ?? c.Name;
            if (r._bound && c._property != null)
            {
                object v = c._property.GetValue(r._dataItem);
                return v;
            }
            return r.GetCell(c, false)?.Value;
        }

        /// <summary>The cell's text as the grid shows it: mapped through the column's DataMap and
        /// formatted with its Format.</summary>
        public string GetDataDisplay(int row, string colName) => GetDataDisplay(row, ColIndex(colName));

        public string GetDataDisplay(int row, int col)
        {
            object v = GetData(row, col);
            if (v == null || v is DBNull) return "";
            if (row < _rows.Fixed) return Convert.ToString(v, CultureInfo.CurrentCulture);
            Column c = _cols._list[col];
            if (c.DataMap != null && DataMaps.TryGetEntry(c.DataMap, v, out _, out object mapped))
                return DataMaps.Display(c.DataMap, mapped);
            string format = GetCellStyle(row, col)?.Format ?? c.StyleOrNull?.Format ?? c.Format;
            return FormatValue(v, format);
        }

        internal static string FormatValue(object v, string format)
        {
            if (v == null || v is DBNull) return "";
            if (!string.IsNullOrEmpty(format) && v is IFormattable f)
            {
                try { return f.ToString(format, CultureInfo.CurrentCulture); }
                catch (FormatException) { }
            }
            if (v is DateTime d && string.IsNullOrEmpty(format))
                return d.TimeOfDay == TimeSpan.Zero ? d.ToString("d", CultureInfo.CurrentCulture) : d.ToString(CultureInfo.CurrentCulture);
            return Convert.ToString(v, CultureInfo.CurrentCulture) ?? "";
        }

        public bool SetData(int row, string colName, object value) => SetData(row, ColIndex(colName), value);

        public bool SetData(int row, int col, object value) => SetData(row, col, value, true);

        /// <summary>Stores a value. In data rows it is converted to the column's DataType first (text is
        /// parsed with the current culture, empty text becomes null); a value that does not convert is
        /// stored as given and the call returns false. CellChanged is raised when the value changes.</summary>
        internal bool SetData(int row, int col, object value, bool coerce)
        {
            CheckCell(row, col);
            Row r = _rows._list[row];
            Column c = _cols._list[col];
            if (row == 0 && _rows.Fixed > 0)
            {
                string caption = value == null ? null : Convert.ToString(value, CultureInfo.CurrentCulture);
                if (caption == c.CaptionOrNull) return true;
                c.Caption = caption;
                OnCellChanged(row, col);
                return true;
            }
            bool ok = true;
            object v = value;
            bool boundCell = r._bound && c._property != null;
            Type type = boundCell ? c._property.PropertyType : c.DataType;
            if (coerce && row >= _rows.Fixed && type != null)
            {
                ok = TryCoerce(value, type, out object converted);
                if (ok) v = converted;
            }
            object old = GetData(row, col);
            if (boundCell)
            {
                if (!ok) return false;
                SetBoundValue(r, c, v);
            }
            else
            {
                if (v == null && r.GetCell(c, false) == null) return ok;
                r.GetCell(c, true).Value = v;
            }
            if (!SameValue(old, v))
            {
                if (_redraw) Invalidate();
                OnCellChanged(row, col);
            }
            return ok;
        }

        private static bool SameValue(object a, object b)
        {
            if (a is DBNull) a = null;
            if (b is DBNull) b = null;
            return Equals(a, b) && (a == null || a.GetType() == b.GetType());
        }

        /// <summary>Converts a value to a column type; false when it cannot.</summary>
        internal static bool TryCoerce(object value, Type type, out object result)
        {
            result = value;
            if (value == null || value is DBNull) { result = null; return true; }
            Type t = Nullable.GetUnderlyingType(type) ?? type;
            if (t == typeof(object) || t.IsInstanceOfType(value)) return true;
            try
            {
                if (value is string s)
                {
                    if (t == typeof(string)) return true;
                    s = s.Trim();
                    if (s.Length == 0) { result = null; return true; }
                    if (t == typeof(bool))
                    {
                        if (bool.TryParse(s, out bool b)) { result = b; return true; }
                        if (decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, out decimal bn)) { result = bn != 0; return true; }
                        return false;
                    }
                    if (t == typeof(DateTime))
                    {
                        if (DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, out DateTime d)) { result = d; return true; }
                        return false;
                    }
                    if (IsNumeric(t))
                    {
                        if (decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, out decimal n)
                            || decimal.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, out n))
                        {
                            result = Convert.ChangeType(n, t, CultureInfo.CurrentCulture);
                            return true;
                        }
                        if (t == typeof(double) && double.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, out double dbl)) { result = dbl; return true; }
                        return false;
                    }
                    if (t.IsEnum) { result = Enum.Parse(t, s, true); return true; }
                    var conv = TypeDescriptor.GetConverter(t);
                    if (conv.CanConvertFrom(typeof(string))) { result = conv.ConvertFromString(null, CultureInfo.CurrentCulture, s); return true; }
                    return false;
                }
                if (t == typeof(string)) { result = FormatValue(value, null); return true; }
                if (t.IsEnum) { result = Enum.ToObject(t, value); return true; }
                if (value is IConvertible) { result = Convert.ChangeType(value, t, CultureInfo.CurrentCulture); return true; }
            }
            catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is OverflowException || ex is ArgumentException || ex is NotSupportedException)
            {
            }
            result = value;
            return false;
        }

        internal static bool IsNumeric(Type t) =>
            t == typeof(decimal) || t == typeof(double) || t == typeof(float) || t == typeof(int) || t == typeof(long)
            || t == typeof(short) || t == typeof(byte) || t == typeof(uint) || t == typeof(ulong) || t == typeof(ushort) || t == typeof(sbyte);

        internal int ColIndex(string colName)
        {
            int i = _cols.IndexOf(colName);
            if (i < 0) throw new ArgumentException("The grid " + Name + " has no column named '" + colName + "'.", nameof(colName));
            return i;
        }

        private void CheckCell(int row, int col)
        {
            if (row < 0 || row >= _rows.Count) throw new IndexOutOfRangeException("Row " + row + " is outside the grid " + Name + " (" + _rows.Count + " rows).");
            if (col < 0 || col >= _cols.Count) throw new IndexOutOfRangeException("Column " + col + " is outside the grid " + Name + " (" + _cols.Count + " columns).");
        }

        /// <summary>Clears what the flags name (values, styles, user data) in all data cells.</summary>
        public void Clear() => Clear(ClearFlags.All);

        public void Clear(ClearFlags flags) =>
            Clear(flags, _rows.Fixed, 0, _rows.Count - 1, _cols.Count - 1);

        internal void Clear(ClearFlags flags, int row1, int col1, int row2, int col2)
        {
            FinishEditing(false);
            int rTop = Math.Max(0, Math.Min(row1, row2)), rBottom = Math.Min(_rows.Count - 1, Math.Max(row1, row2));
            int cLeft = Math.Max(0, Math.Min(col1, col2)), cRight = Math.Min(_cols.Count - 1, Math.Max(col1, col2));
            for (int r = rTop; r <= rBottom; r++)
            {
                Row row = _rows._list[r];
                if (row._cells == null) continue;
                for (int c = cLeft; c <= cRight; c++)
                {
                    Cell cell = row.GetCell(_cols._list[c], false);
                    if (cell == null) continue;
                    if ((flags & ClearFlags.Content) != 0) { cell.Value = null; cell.Check = CheckEnum.None; }
                    if ((flags & ClearFlags.Style) != 0) cell.Style = null;
                    if ((flags & ClearFlags.UserData) != 0) cell.UserData = null;
                    if (cell.IsEmpty) row._cells.Remove(_cols._list[c]);
                }
            }
            Invalidate();
        }

        // ----- styles and check boxes -----

        /// <summary>The style given to the cell itself (SetCellStyle, CellRange.StyleNew), or null.</summary>
        public CellStyle GetCellStyle(int row, int col)
        {
            CheckCell(row, col);
            return _rows._list[row].GetCell(_cols._list[col], false)?.Style;
        }

        public void SetCellStyle(int row, int col, CellStyle style)
        {
            CheckCell(row, col);
            Row r = _rows._list[row];
            if (style == null && r.GetCell(_cols._list[col], false) == null) return;
            r.GetCell(_cols._list[col], true).Style = style;
            Invalidate();
        }

        /// <summary>Gives the cell the named style (null if there is none of that name).</summary>
        public void SetCellStyle(int row, int col, string styleName) => SetCellStyle(row, col, _styles[styleName]);

        public CellRange GetCellRange(int row, int col) => GetCellRange(row, col, row, col);

        public CellRange GetCellRange(int row1, int col1, int row2, int col2)
        {
            CheckCell(row1, col1);
            CheckCell(row2, col2);
            return new CellRange(this, row1, col1, row2, col2);
        }

        /// <summary>The check box of a cell: from a Boolean value, or the state SetCellCheck gave it.</summary>
        public CheckEnum GetCellCheck(int row, int col)
        {
            CheckCell(row, col);
            Cell cell = _rows._list[row].GetCell(_cols._list[col], false);
            if (cell != null && cell.Check != CheckEnum.None) return cell.Check;
            if (IsBoolCell(row, col))
            {
                object v = GetData(row, col);
                return v is bool b && b ? CheckEnum.Checked : CheckEnum.Unchecked;
            }
            return CheckEnum.None;
        }

        public void SetCellCheck(int row, int col, CheckEnum check)
        {
            CheckCell(row, col);
            if (IsBoolCell(row, col) && check != CheckEnum.None)
            {
                SetData(row, col, check == CheckEnum.Checked);
                return;
            }
            Row r = _rows._list[row];
            r.GetCell(_cols._list[col], true).Check = check;
            Invalidate();
        }

        internal bool IsBoolCell(int row, int col)
        {
            if (row < _rows.Fixed) return false;
            Column c = _cols._list[col];
            Row r = _rows._list[row];
            if (r._subtotal) return false;
            Type t = r._bound && c._property != null ? c._property.PropertyType : c.DataType;
            if (t != null) return (Nullable.GetUnderlyingType(t) ?? t) == typeof(bool);
            return r.GetCell(c, false)?.Value is bool;
        }

        // ----- cursor and selection -----

        public SelectionModeEnum SelectionMode
        {
            get => _selectionMode;
            set { _selectionMode = value; ClearListBoxSelection(); if (_row >= 0 && value == SelectionModeEnum.ListBox) _rows._list[_row]._selected = true; Invalidate(); }
        }

        /// <summary>The current row; setting it moves the cursor (events included).</summary>
        public int Row
        {
            get => _row;
            set => MoveTo(value, value < 0 ? -1 : Math.Max(_col, _cols.Fixed), value, value < 0 ? -1 : Math.Max(_col, _cols.Fixed), true, true);
        }

        public int Col
        {
            get => _col;
            set => MoveTo(_row, value, _row, value, true, true);
        }

        public int RowSel
        {
            get => _rowSel;
            set
            {
                if (value < 0) MoveTo(-1, -1, -1, -1, true, false);
                else MoveTo(_row, _col, value, _colSel, true, false);
            }
        }

        public int ColSel
        {
            get => _colSel;
            set => MoveTo(_row, _col, _rowSel, value, true, false);
        }

        public CellRange Selection => new CellRange(this, _row, _col, _rowSel, _colSel);

        /// <summary>Makes a cell current and selected, and scrolls it into view.</summary>
        public void Select(int row, int col) => Select(row, col, row, col, true);

        public void Select(int row1, int col1, int row2, int col2) => Select(row1, col1, row2, col2, true);

        internal void Select(int row1, int col1, int row2, int col2, bool show)
        {
            if (_selectionMode == SelectionModeEnum.ListBox)
            {
                ClearListBoxSelection();
                int top = Math.Min(row1, row2), bottom = Math.Max(row1, row2);
                for (int r = Math.Max(top, _rows.Fixed); r <= bottom && r < _rows.Count; r++) _rows._list[r]._selected = true;
            }
            MoveTo(row1, col1, row2, col2, true, false);
            if (show && _row >= 0) ShowCell(_row, Math.Max(_col, 0));
        }

        internal IEnumerable<Row> SelectedRows()
        {
            if (_selectionMode == SelectionModeEnum.ListBox)
            {
                foreach (Row r in _rows._list) if (r._selected) yield return r;
            }
            else if (_row >= _rows.Fixed && _row < _rows.Count)
            {
                int top = Math.Min(_row, _rowSel < 0 ? _row : _rowSel), bottom = Math.Max(_row, _rowSel);
                for (int r = Math.Max(top, _rows.Fixed); r <= bottom && r < _rows.Count; r++) yield return _rows._list[r];
            }
        }

        private void ClearListBoxSelection()
        {
            foreach (Row r in _rows._list) r._selected = false;
        }

        /// <summary>Moves the cursor and selection, raising the cell events when the current cell changes.</summary>
        internal bool MoveTo(int row, int col, int rowSel, int colSel, bool raiseEvents, bool collapseSelection)
        {
            // an open editor is closed first: committing a new row (AllowAddNew) can add the row moved to
            if (_editor != null && (row != _editRow || col != _editCol) && !FinishEditing(false)) return false;
            int rowCount = _rows.Count, colCount = _cols.Count;
            if (row >= rowCount) row = rowCount - 1;
            if (col >= colCount) col = colCount - 1;
            if (row < 0 || col < 0) { row = -1; col = -1; }
            if (collapseSelection || rowSel < 0 || colSel < 0) { rowSel = row; colSel = col; }
            if (rowSel >= rowCount) rowSel = rowCount - 1;
            if (colSel >= colCount) colSel = colCount - 1;
            if (row < 0) { rowSel = -1; colSel = -1; }
            switch (_selectionMode)
            {
                case SelectionModeEnum.Cell: rowSel = row; colSel = col; break;
                case SelectionModeEnum.Row:
                case SelectionModeEnum.ListBox: rowSel = row; break;
                case SelectionModeEnum.Column: colSel = col; break;
            }
            if (row == _row && col == _col && rowSel == _rowSel && colSel == _colSel) return true;

            var oldRange = Selection;
            bool cellChanges = row != _row || col != _col;
            if (cellChanges)
            {
                if (raiseEvents)
                {
                    var before = new RangeEventArgs(oldRange, new CellRange(this, row, col, rowSel, colSel));
                    BeforeRowColChange?.Invoke(this, before);
                    if (before.Cancel) return false;
                    if (_row >= 0) LeaveCell?.Invoke(this, EventArgs.Empty);
                }
            }
            _row = row; _col = col; _rowSel = rowSel; _colSel = colSel;
            Invalidate();
            if (raiseEvents)
            {
                if (cellChanges)
                {
                    if (_row >= 0) EnterCell?.Invoke(this, EventArgs.Empty);
                    AfterRowColChange?.Invoke(this, new RangeEventArgs(oldRange, Selection));
                }
                AfterSelChange?.Invoke(this, new RangeEventArgs(oldRange, Selection));
            }
            return true;
        }

        // ----- row list changes -----

        /// <summary>Called by the row collection after rows were added, removed or made fixed.</summary>
        internal void RowsChanged()
        {
            ValidateCursor();
            LayoutChanged();
        }

        internal void ColsChanged()
        {
            ValidateCursor();
            LayoutChanged();
        }

        /// <summary>Keeps the cursor on a data cell: moved into range when rows or columns go, placed on
        /// the first data cell when data appears (no events are raised).</summary>
        private void ValidateCursor()
        {
            int rows = _rows.Count, cols = _cols.Count;
            bool hasData = rows > _rows.Fixed && cols > _cols.Fixed;
            if (!hasData) { _row = _rowSel = _col = _colSel = -1; return; }
            if (_row < 0)
            {
                _row = _rowSel = _rows.Fixed;
                _col = _colSel = _cols.Fixed;
                return;
            }
            int Clamp(int v, int lo, int hi) => v < lo ? lo : v > hi ? hi : v;
            _row = Clamp(_row, _rows.Fixed, rows - 1);
            _rowSel = Clamp(_rowSel, _rows.Fixed, rows - 1);
            _col = Clamp(_col, _cols.Fixed, cols - 1);
            _colSel = Clamp(_colSel, _cols.Fixed, cols - 1);
        }

        /// <summary>Appends a row holding the tab-separated values of <paramref name="item"/>, from column 0.</summary>
        public Row AddItem(string item)
        {
            Row row = _rows.Add();
            if (!string.IsNullOrEmpty(item))
            {
                string[] parts = item.Split(ClipSeparators[0]);
                for (int c = 0; c < parts.Length && c < _cols.Count; c++) SetData(row.Index, c, parts[c]);
            }
            return row;
        }

        public void RemoveItem(int index) => _rows.Remove(index);

        // ----- event raisers -----

        internal void OnCellChanged(int row, int col) => CellChanged?.Invoke(this, new RowColEventArgs(row, col));

        protected virtual void OnBeforeEdit(RowColEventArgs e) => BeforeEdit?.Invoke(this, e);
        protected virtual void OnAfterEdit(RowColEventArgs e) => AfterEdit?.Invoke(this, e);
    }
}
