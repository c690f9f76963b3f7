// Stand-in for the ComponentOne grid control (C1.Win.C1FlexGrid.C1FlexGrid): data binding
// (DataSource, SetDataBinding, AutoGenerateColumns), sorting, subtotals, filtering by value,
// automatic column sizes and saving/loading the grid as XML.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using System.Xml;

namespace C1.Win.C1FlexGrid
{
    public partial class C1FlexGrid
    {
        private object _dataSource;
        private string _dataMember = "";
        private IList _boundList;
        private IBindingList _bindingList;
        private bool _writingBound;
        private readonly Dictionary<Column, HashSet<string>> _filters = new Dictionary<Column, HashSet<string>>();

        // ----- binding -----

        /// <summary>The bound data: a DataTable, DataView, DataSet (with DataMember), or any list or
        /// query of objects. Each item becomes a row, each property a column.</summary>
        public object DataSource
        {
            get => _dataSource;
            set { _dataSource = value; Rebind(); }
        }

        public string DataMember
        {
            get => _dataMember;
            set { _dataMember = value ?? ""; if (_dataSource != null) Rebind(); }
        }

        public void SetDataBinding(object dataSource, string dataMember) => SetDataBinding(dataSource, dataMember, false);

        public void SetDataBinding(object dataSource, string dataMember, bool hold)
        {
            _dataMember = dataMember ?? "";
            DataSource = dataSource;
        }

        private void Rebind()
        {
            FinishEditing(true);
            if (_bindingList != null) _bindingList.ListChanged -= BoundList_ListChanged;
            _bindingList = null;
            _boundList = ResolveList(_dataSource, _dataMember);
            _bindingList = _boundList as IBindingList;
            if (_bindingList != null) _bindingList.ListChanged += BoundList_ListChanged;
            foreach (Column c in _cols._list) c._property = null;
            _filters.Clear();
            _sortCol = -1;

            if (_boundList != null)
            {
                PropertyDescriptorCollection props = ItemProperties(_boundList);
                if (AutoGenerateColumns) GenerateColumns(props);
                else
                {
                    foreach (Column c in _cols._list)
                        if (c.Name != null && c.Index >= _cols.Fixed) c._property = props.Find(c._dataField ?? c.Name, true);
                }
            }
            LoadBoundRows();
            if (_boundList != null && AutoResize) AutoSizeCols();
            AfterDataRefresh?.Invoke(this, new ListChangedEventArgs(ListChangedType.Reset, -1));
        }

        private static IList ResolveList(object source, string member)
        {
            if (source == null) return null;
            if (source is DataSet ds)
            {
                if (!string.IsNullOrEmpty(member) && ds.Tables.Contains(member)) return ds.Tables[member].DefaultView;
                return ds.Tables.Count > 0 ? ds.Tables[0].DefaultView : null;
            }
            if (source is DataTable dt) return dt.DefaultView;
            if (source is IListSource ls) return ls.GetList();
            if (source is IList list) return list;
            if (source is IEnumerable items)
            {
                var copy = new ArrayList();
                foreach (object o in items) copy.Add(o);
                return new ItemList(copy, ElementType(source.GetType()));
            }
            return null;
        }

        /// <summary>A materialized query, remembering its element type for the columns of an empty result.</summary>
        private sealed class ItemList : ArrayList
        {
            public ItemList(ICollection items, Type elementType) : base(items) { ElementType = elementType; }
            public Type ElementType { get; }
        }

        private static Type ElementType(Type t)
        {
            foreach (Type i in t.GetInterfaces().Concat(new[] { t }))
                if (i.IsGenericType && (i.GetGenericTypeDefinition() == typeof(IEnumerable<>) || i.GetGenericTypeDefinition() == typeof(IList<>)))
                    return i.GetGenericArguments()[0];
            return null;
        }

        private static PropertyDescriptorCollection ItemProperties(IList list)
        {
            if (list is ITypedList typed) return typed.GetItemProperties(null);
            Type t = list is ItemList il ? il.ElementType : ElementType(list.GetType());
            if (t != null && t != typeof(object)) return TypeDescriptor.GetProperties(t);
            if (list.Count > 0 && list[0] != null) return TypeDescriptor.GetProperties(list[0]);
            return new PropertyDescriptorCollection(new PropertyDescriptor[0]);
        }

        /// <summary>Fixed columns stay; a column whose Name matches a field keeps its layout (width,
        /// caption, visibility...); other fields get new columns; named columns no field matches stay
        /// after them, unbound.</summary>
        private void GenerateColumns(PropertyDescriptorCollection props)
        {
            var old = new List<Column>(_cols._list);
            var result = new List<Column>();
            for (int i = 0; i < _cols.Fixed && i < old.Count; i++) result.Add(old[i]);
            var used = new HashSet<Column>(result);
            foreach (PropertyDescriptor p in props)
            {
                if (!p.IsBrowsable) continue;
                // lists and related objects (associations of the data model) are not columns
                Type pt = p.PropertyType;
                if (!pt.IsValueType && pt != typeof(string) && pt != typeof(byte[]) && pt != typeof(object)) continue;
                Column col = old.FirstOrDefault(c => !used.Contains(c) && c.Name != null && string.Equals(c.Name, p.Name, StringComparison.OrdinalIgnoreCase));
                if (col == null)
                {
                    col = new Column(this) { Name = p.Name };
                    if (p.DisplayName != p.Name) col.Caption = p.DisplayName;
                }
                col._property = p;
                if (col.DataType == null) col.DataType = Nullable.GetUnderlyingType(p.PropertyType) ?? p.PropertyType;
                result.Add(col);
                used.Add(col);
            }
            foreach (Column c in old)
                if (!used.Contains(c) && c.Name != null) result.Add(c);
            _cols.Reorder(result);
            foreach (Column c in old) if (!result.Contains(c)) c._index = -1;
            ColsChanged();
        }

        private void LoadBoundRows()
        {
            var rows = new List<Row>();
            for (int i = 0; i < _rows.Fixed && i < _rows._list.Count; i++) rows.Add(_rows._list[i]);
            foreach (Row r in _rows._list) if (!rows.Contains(r)) { r._index = -1; r._grid = null; }
            if (_boundList != null)
                foreach (object item in _boundList) rows.Add(new Row(this) { _dataItem = item, _bound = true });
            while (rows.Count < _rows.Fixed + (HasNewRowTemplate ? 1 : 0)) rows.Add(new Row(this));
            _rows.Reorder(rows);
            _row = _rowSel = -1;
            RowsChanged();
        }

        private void BoundList_ListChanged(object sender, ListChangedEventArgs e)
        {
            if (_writingBound) return;
            if (e.ListChangedType == ListChangedType.ItemChanged) { Invalidate(); return; }
            if (e.ListChangedType == ListChangedType.PropertyDescriptorAdded || e.ListChangedType == ListChangedType.PropertyDescriptorDeleted
                || e.ListChangedType == ListChangedType.PropertyDescriptorChanged)
            {
                Rebind();
                return;
            }
            int row = _row;
            LoadBoundRows();
            if (row >= _rows.Fixed && row < _rows.Count) MoveTo(row, Math.Max(_col, _cols.Fixed), row, Math.Max(_col, _cols.Fixed), false, true);
            AfterDataRefresh?.Invoke(this, e);
        }

        private void SetBoundValue(Row r, Column c, object value)
        {
            object item = r._dataItem;
            if (value == null && item is DataRowView) value = DBNull.Value;
            _writingBound = true;
            try
            {
                c._property.SetValue(item, value);
                if (item is DataRowView drv) drv.EndEdit();
            }
            finally
            {
                _writingBound = false;
            }
        }

        private void RemoveBoundItem(Row r)
        {
            _writingBound = true;
            try
            {
                if (r._dataItem is DataRowView drv) drv.Delete();
                else if (_boundList != null && !_boundList.IsFixedSize && !_boundList.IsReadOnly) _boundList.Remove(r._dataItem);
            }
            finally
            {
                _writingBound = false;
            }
        }

        // ----- sorting -----

        /// <summary>Sorts the data rows on a column (ascending or descending, or each column's own
        /// Sort with UseColSort); fixed rows stay on top.</summary>
        public void Sort(SortFlags order, int col) => Sort(order, col, col);

        public void Sort(SortFlags order, int col1, int col2)
        {
            FinishEditing(false);
            int left = Math.Min(col1, col2), right = Math.Max(col1, col2);
            var data = _rows._list.Skip(_rows.Fixed).ToList();
            var keys = new List<KeyValuePair<int, SortFlags>>();
            for (int c = left; c <= right; c++)
            {
                SortFlags o = (order & SortFlags.UseColSort) != 0 ? _cols._list[c].Sort : order;
                if ((o & (SortFlags.Ascending | SortFlags.Descending)) != 0) keys.Add(new KeyValuePair<int, SortFlags>(c, o));
            }
            if (keys.Count == 0) return;
            Row current = _row >= 0 ? _rows._list[_row] : null;
            var indexed = data.Select((r, i) => new KeyValuePair<Row, int>(r, i)).ToList();
            indexed.Sort((a, b) =>
            {
                foreach (var k in keys)
                {
                    int cmp = CompareValues(GetData(a.Key._index, k.Key), GetData(b.Key._index, k.Key));
                    if ((k.Value & SortFlags.Descending) != 0) cmp = -cmp;
                    if (cmp != 0) return cmp;
                }
                return a.Value.CompareTo(b.Value);
            });
            var rows = _rows._list.Take(_rows.Fixed).Concat(indexed.Select(p => p.Key)).ToList();
            _rows.Reorder(rows);
            if (current != null && current._index >= 0) { _row = _rowSel = current._index; }
            _sortCol = left;
            _sortOrder = keys[0].Value;
            LayoutChanged();
        }

        internal static int CompareValues(object a, object b)
        {
            if (a is DBNull) a = null;
            if (b is DBNull) b = null;
            if (a == null) return b == null ? 0 : -1;
            if (b == null) return 1;
            if (IsNumeric(a.GetType()) && IsNumeric(b.GetType()))
                return Convert.ToDecimal(a, CultureInfo.InvariantCulture).CompareTo(Convert.ToDecimal(b, CultureInfo.InvariantCulture));
            if (a.GetType() == b.GetType() && a is IComparable ca) return ca.CompareTo(b);
            return string.Compare(Convert.ToString(a, CultureInfo.CurrentCulture), Convert.ToString(b, CultureInfo.CurrentCulture), StringComparison.CurrentCultureIgnoreCase);
        }

        /// <summary>Shows the sort mark on a column header without sorting.</summary>
        public void ShowSortAt(SortFlags order, int col)
        {
            _sortCol = col;
            _sortOrder = order;
            Invalidate();
        }

        private void SortByHeader(int col)
        {
            SortFlags order = _sortCol == col && (_sortOrder & SortFlags.Ascending) != 0 ? SortFlags.Descending : SortFlags.Ascending;
            var args = new SortColEventArgs(col, order);
            BeforeSort?.Invoke(this, args);
            if (args.Cancel) return;
            if (!args.Handled) Sort(args.Order, col);
            AfterSort?.Invoke(this, new SortColEventArgs(col, args.Order));
        }

        // ----- subtotals -----

        /// <summary>Subtotal(AggregateEnum.Clear) removes the rows earlier subtotals added.</summary>
        public void Subtotal(AggregateEnum function)
        {
            if (function != AggregateEnum.Clear) return;
            FinishEditing(true);
            var keep = _rows._list.Where(r => !r._subtotal).ToList();
            foreach (Row r in _rows._list) if (r._subtotal) { r._index = -1; r._grid = null; }
            _rows.Reorder(keep);
            RowsChanged();
        }

        public Node Subtotal(AggregateEnum function, int level, int groupOn, int totalOn) =>
            Subtotal(function, level, groupOn, groupOn, totalOn, null);

        public Node Subtotal(AggregateEnum function, int level, int groupOn, int totalOn, string caption) =>
            Subtotal(function, level, groupOn, groupOn, totalOn, caption);

        /// <summary>Adds a total row (a node of the given level) for each group of data rows whose
        /// groupFrom..groupTo columns hold the same values, or one grand total when groupOn is -1. The
        /// total of column totalOn goes in that column; the caption (string.Format'ed with the total
        /// when it holds "{0") goes in the group column, or for a grand total in the tree column or
        /// first data column. Rows go above or below their data after SubtotalPosition.</summary>
        public Node Subtotal(AggregateEnum function, int level, int groupFrom, int groupTo, int totalOn, string caption)
        {
            if (function == AggregateEnum.Clear) { Subtotal(AggregateEnum.Clear); return null; }
            FinishEditing(false);
            int fixedRows = _rows.Fixed;
            var data = _rows._list.Skip(fixedRows).ToList();
            var result = _rows._list.Take(fixedRows).ToList();
            Node last = null;
            int start = 0;
            while (start < data.Count)
            {
                if (data[start].NodeOrNull != null) { result.Add(data[start]); start++; continue; }
                int end = start;
                while (end + 1 < data.Count && data[end + 1].NodeOrNull == null
                       && (groupFrom < 0 || SameGroup(data[start], data[end + 1], groupFrom, groupTo))) end++;
                // The total here is always a sum, because function is only checked for Clear, so
                // Average, Count, Max, Min and the other aggregates also add the values up, unlike
                // C1FlexGrid, which computes the aggregate the function names.
                decimal total = 0;
                for (int i = start; i <= end; i++) total += ToDecimal(CellValue(data[i], totalOn));
                var group = data.GetRange(start, end - start + 1);
                // the total row an earlier call made for this group and level, beside it, takes this column's total too
                Row made = SubtotalPosition == SubtotalPositionEnum.AboveData ? (result.Count > fixedRows ? result[result.Count - 1] : null)
                    : end + 1 < data.Count ? data[end + 1] : null;
                if (made != null && made._subtotal && made.Node.Level == level)
                {
                    result.AddRange(group);
                    FillTotalRow(made, group[0], groupFrom, totalOn, total, null);
                    last = made.Node;
                    start = end + 1;
                    continue;
                }
                var node = new Row(this) { _subtotal = true };
                node.IsNode = true;
                node.Node.Level = level;
                if (SubtotalPosition == SubtotalPositionEnum.AboveData) { result.Add(node); result.AddRange(group); }
                else { result.AddRange(group); result.Add(node); }
                FillTotalRow(node, group[0], groupFrom, totalOn, total, caption);
                last = node.Node;
                start = end + 1;
            }
            _rows.Reorder(result);
            RowsChanged();
            return last;
        }

        private bool SameGroup(Row a, Row b, int from, int to)
        {
            for (int c = Math.Min(from, to); c <= Math.Max(from, to); c++)
                if (CompareValues(CellValue(a, c), CellValue(b, c)) != 0) return false;
            return true;
        }

        private object CellValue(Row r, int col)
        {
            if (col < 0 || col >= _cols.Count) return null;
            Column c = _cols._list[col];
            if (r._bound && c._property != null) return c._property.GetValue(r._dataItem);
            return r.GetCell(c, false)?.Value;
        }

        private static decimal ToDecimal(object v)
        {
            if (v == null || v is DBNull || v is bool) return 0;
            if (IsNumeric(v.GetType())) return Convert.ToDecimal(v, CultureInfo.InvariantCulture);
            if (decimal.TryParse(Convert.ToString(v, CultureInfo.CurrentCulture), NumberStyles.Any, CultureInfo.CurrentCulture, out decimal d)) return d;
            return 0;
        }

        private void FillTotalRow(Row node, Row firstOfGroup, int groupOn, int totalOn, decimal total, string caption)
        {
            int captionCol = groupOn >= 0 ? groupOn
                : Tree.Column >= _cols.Fixed ? Tree.Column
                : NextVisibleCol(_cols.Fixed - 1, 1);
            string text = caption;
            if (text == null && groupOn >= 0) text = FormatValue(CellValue(firstOfGroup, groupOn), _cols._list[groupOn].Format);
            else if (text != null && text.Contains("{0")) text = string.Format(CultureInfo.CurrentCulture, text, total);
            if (totalOn >= 0 && totalOn < _cols.Count)
            {
                Column tc = _cols._list[totalOn];
                Type t = tc.DataType != null ? Nullable.GetUnderlyingType(tc.DataType) ?? tc.DataType : null;
                object value = total;
                if (t != null && t != typeof(decimal) && IsNumeric(t)) value = Convert.ChangeType(total, t, CultureInfo.InvariantCulture);
                node.GetCell(tc, true).Value = value;
            }
            if (captionCol >= 0 && captionCol < _cols.Count && text != null && (captionCol != totalOn || caption.Contains("{0")))
                node.GetCell(_cols._list[captionCol], true).Value = text;
        }

        // ----- filtering by value -----

        /// <summary>Offers the values of a column for filtering; hides the rows whose value is not ticked.</summary>
        private void ShowFilter(int col)
        {
            // This filter only lists the column's display values to tick, while the column filter
            // of C1FlexGrid also offers condition filters that compare values.
            FinishEditing(false);
            Column column = _cols._list[col];
            var values = new SortedSet<string>(StringComparer.CurrentCultureIgnoreCase);
            for (int r = _rows.Fixed; r < _rows.Count; r++)
                if (!_rows._list[r]._subtotal) values.Add(GetDataDisplay(r, col));
            _filters.TryGetValue(column, out HashSet<string> current);
            using (var form = new Form
            {
                Text = column.Caption, FormBorderStyle = FormBorderStyle.FixedToolWindow, StartPosition = FormStartPosition.Manual,
                ShowInTaskbar = false, ClientSize = new Size(220, 260), MinimizeBox = false, MaximizeBox = false
            })
            {
                var list = new CheckedListBox { CheckOnClick = true, Dock = DockStyle.Fill, IntegralHeight = false };
                foreach (string v in values) list.Items.Add(v.Length == 0 ? "(Blank)" : v, current == null || current.Contains(v));
                var all = new CheckBox { Text = "(Select All)", Dock = DockStyle.Top, Checked = current == null };
                all.CheckedChanged += (s, e) => { for (int i = 0; i < list.Items.Count; i++) list.SetItemChecked(i, all.Checked); };
                var buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, FlowDirection = FlowDirection.RightToLeft, Height = 32 };
                var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel };
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK };
                buttons.Controls.Add(cancel);
                buttons.Controls.Add(ok);
                form.Controls.Add(list);
                form.Controls.Add(all);
                form.Controls.Add(buttons);
                form.AcceptButton = ok;
                form.CancelButton = cancel;
                form.Location = PointToScreen(new Point(CellRect(0, col).Left, CellRect(0, col).Bottom));
                if (form.ShowDialog(FindForm()) != DialogResult.OK) return;
                var keep = new HashSet<string>(StringComparer.CurrentCultureIgnoreCase);
                for (int i = 0; i < list.Items.Count; i++)
                    if (list.GetItemChecked(i)) keep.Add(values.ElementAt(i));
                if (keep.Count == values.Count) _filters.Remove(column); else _filters[column] = keep;
            }
            ApplyFilters();
        }

        private void ApplyFilters()
        {
            for (int r = _rows.Fixed; r < _rows.Count; r++)
            {
                Row row = _rows._list[r];
                if (row._subtotal) continue;
                bool show = true;
                foreach (var f in _filters)
                    if (f.Key._index >= 0 && !f.Value.Contains(GetDataDisplay(r, f.Key._index))) { show = false; break; }
                row.Visible = show;
            }
            LayoutChanged();
            AfterFilter?.Invoke(this, EventArgs.Empty);
        }

        // ----- automatic sizes -----

        /// <summary>Sets each column's width to fit its header and values.</summary>
        public void AutoSizeCols()
        {
            for (int c = 0; c < _cols.Count; c++) AutoSizeCol(c);
        }

        public void AutoSizeCol(int col)
        {
            if (col < 0 || col >= _cols.Count) return;
            int width = 0;
            using (Graphics g = CreateGraphics())
            {
                for (int r = 0; r < _rows.Count; r++)
                {
                    Row row = _rows._list[r];
                    if (!row.Visible) continue;
                    string text;
                    try { text = r < _rows.Fixed ? Convert.ToString(GetData(r, col)) : GetDataDisplay(r, col); }
                    catch (Exception) { continue; }
                    if (string.IsNullOrEmpty(text)) continue;
                    Font font = _rows._list[r].GetCell(_cols._list[col], false)?.Style?.Font ?? Font;
                    if (row._subtotal) font = new Font(font, FontStyle.Bold);
                    width = Math.Max(width, TextRenderer.MeasureText(g, text, font, Size.Empty, TextFormatFlags.NoPrefix | TextFormatFlags.SingleLine).Width);
                }
            }
            int extra = 10 + (col == Tree.Column ? 20 : 0) + (IsSortedCol(col) ? 12 : 0) + (AllowFiltering ? 14 : 0);
            if (width > 0) _cols._list[col].Width = width + extra;
        }

        private bool IsSortedCol(int col) => col == _sortCol && _sortOrder != SortFlags.None;

        /// <summary>Sets each row's height to fit the font of its cells.</summary>
        public void AutoSizeRows()
        {
            // Every row gets the same height in this stub, taken from the grid Font and
            // DefaultSize without measuring cell text or cell fonts, whereas C1FlexGrid measures
            // the contents of each row.
            int h = Math.Max(_rows.DefaultSize, Font.Height + 6);
            foreach (Row r in _rows._list) r.Height = h;
        }

        public void AutoSizeRow(int row)
        {
            // As in AutoSizeRows, this stub does not measure the row's contents, unlike
            // C1FlexGrid, which fits the row to them.
            _rows[row].Height = Math.Max(_rows.DefaultSize, Font.Height + 6);
        }

        // ----- XML files -----

        /// <summary>Saves the columns (name, caption, width, type, format, visibility) and every cell value.</summary>
        public void WriteXml(string fileName)
        {
            FinishEditing(false);
            var settings = new XmlWriterSettings { Indent = true };
            using (XmlWriter w = XmlWriter.Create(fileName, settings))
            {
                w.WriteStartElement("C1FlexGrid");
                w.WriteAttributeString("Rows", _rows.Count.ToString(CultureInfo.InvariantCulture));
                w.WriteAttributeString("Cols", _cols.Count.ToString(CultureInfo.InvariantCulture));
                w.WriteAttributeString("FixedRows", _rows.Fixed.ToString(CultureInfo.InvariantCulture));
                w.WriteAttributeString("FixedCols", _cols.Fixed.ToString(CultureInfo.InvariantCulture));
                w.WriteStartElement("Columns");
                foreach (Column c in _cols._list)
                {
                    w.WriteStartElement("Column");
                    if (c.Name != null) w.WriteAttributeString("Name", c.Name);
                    if (c.CaptionOrNull != null) w.WriteAttributeString("Caption", c.CaptionOrNull);
                    if (c.Width >= 0) w.WriteAttributeString("Width", c.Width.ToString(CultureInfo.InvariantCulture));
                    if (!c.Visible) w.WriteAttributeString("Visible", "False");
                    if (!c.AllowEditing) w.WriteAttributeString("AllowEditing", "False");
                    if (c.DataType != null) w.WriteAttributeString("DataType", c.DataType.FullName);
                    if (c.Format != null) w.WriteAttributeString("Format", c.Format);
                    w.WriteEndElement();
                }
                w.WriteEndElement();
                w.WriteStartElement("Rows");
                for (int r = 0; r < _rows.Count; r++)
                {
                    Row row = _rows._list[r];
                    w.WriteStartElement("Row");
                    if (!row.Visible) w.WriteAttributeString("Visible", "False");
                    if (row.NodeOrNull != null) w.WriteAttributeString("Level", row.NodeOrNull.Level.ToString(CultureInfo.InvariantCulture));
                    for (int c = 0; c < _cols.Count; c++)
                    {
                        if (r == 0 && _rows.Fixed > 0) continue;
                        object v = GetData(r, c);
                        CheckEnum check = row.GetCell(_cols._list[c], false)?.Check ?? CheckEnum.None;
                        if ((v == null || v is DBNull) && check == CheckEnum.None) continue;
                        w.WriteStartElement("Cell");
                        w.WriteAttributeString("Col", c.ToString(CultureInfo.InvariantCulture));
                        if (check != CheckEnum.None) w.WriteAttributeString("Check", check.ToString());
                        if (v != null && !(v is DBNull))
                        {
                            w.WriteAttributeString("Type", v.GetType().FullName);
                            w.WriteString(v is IFormattable f ? f.ToString(v is DateTime ? "o" : null, CultureInfo.InvariantCulture) : v.ToString());
                        }
                        w.WriteEndElement();
                    }
                    w.WriteEndElement();
                }
                w.WriteEndElement();
                w.WriteEndElement();
            }
        }

        /// <summary>Replaces the grid's columns and cells with those of a file WriteXml saved.</summary>
        public void ReadXml(string fileName)
        {
            FinishEditing(true);
            var doc = new XmlDocument();
            doc.Load(fileName);
            XmlElement root = doc.DocumentElement;
            if (_dataSource != null) { _dataSource = null; Rebind(); }
            _rows.Count = 0;
            _cols.Count = 0;
            _cols.Count = int.Parse(root.GetAttribute("Cols"), CultureInfo.InvariantCulture);
            _cols.Fixed = int.Parse(root.GetAttribute("FixedCols"), CultureInfo.InvariantCulture);
            _rows.Fixed = 0;
            int ci = 0;
            foreach (XmlElement e in root.SelectNodes("Columns/Column"))
            {
                Column c = _cols._list[ci++];
                if (e.HasAttribute("Name")) c.Name = e.GetAttribute("Name");
                if (e.HasAttribute("Caption")) c.Caption = e.GetAttribute("Caption");
                if (e.HasAttribute("Width")) c.Width = int.Parse(e.GetAttribute("Width"), CultureInfo.InvariantCulture);
                if (e.HasAttribute("Visible")) c.Visible = bool.Parse(e.GetAttribute("Visible"));
                if (e.HasAttribute("AllowEditing")) c.AllowEditing = bool.Parse(e.GetAttribute("AllowEditing"));
                if (e.HasAttribute("DataType")) c.DataType = LayoutStrings.ParseType(e.GetAttribute("DataType"));
                if (e.HasAttribute("Format")) c.Format = e.GetAttribute("Format");
            }
            _rows.Count = int.Parse(root.GetAttribute("Rows"), CultureInfo.InvariantCulture);
            _rows.Fixed = int.Parse(root.GetAttribute("FixedRows"), CultureInfo.InvariantCulture);
            int ri = 0;
            foreach (XmlElement e in root.SelectNodes("Rows/Row"))
            {
                Row row = _rows._list[ri++];
                if (e.HasAttribute("Visible")) row.Visible = bool.Parse(e.GetAttribute("Visible"));
                if (e.HasAttribute("Level")) { row.IsNode = true; row.Node.Level = int.Parse(e.GetAttribute("Level"), CultureInfo.InvariantCulture); }
                foreach (XmlElement cell in e.SelectNodes("Cell"))
                {
                    Cell target = row.GetCell(_cols._list[int.Parse(cell.GetAttribute("Col"), CultureInfo.InvariantCulture)], true);
                    if (cell.HasAttribute("Check")) target.Check = (CheckEnum)Enum.Parse(typeof(CheckEnum), cell.GetAttribute("Check"));
                    if (cell.HasAttribute("Type")) target.Value = ParseSaved(cell.InnerText, cell.GetAttribute("Type"));
                }
            }
            _row = _rowSel = -1;
            RowsChanged();
        }

        private static object ParseSaved(string text, string typeName)
        {
            Type t = LayoutStrings.ParseType(typeName);
            if (t == null || t == typeof(string)) return text;
            if (t == typeof(DateTime)) return DateTime.Parse(text, CultureInfo.InvariantCulture, DateTimeStyles.RoundtripKind);
            try { return Convert.ChangeType(text, t, CultureInfo.InvariantCulture); }
            catch (Exception) { return text; }
        }
    }
}
