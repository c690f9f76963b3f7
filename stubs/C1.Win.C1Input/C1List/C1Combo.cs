// Stand-in for ComponentOne's C1.Win.C1List.C1Combo (not available here): a text box with a
// multi-column drop-down list. Its rows come from DataSource (DataTable, DataView, lists, arrays,
// queries) or from AddItem; DisplayMember names the column shown in the text, ValueMember the one
// SelectedValue gives; Splits[0].DisplayColumns decide which columns the list shows. The designer-only
// look properties are kept and do nothing else. Written from the parts' callers.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Input;

namespace C1.Win.C1List
{
    public class C1Combo : TextBox, ISupportInitialize
    {
        readonly EditButton button = new EditButton();
        readonly ListPart list;
        readonly Split split;
        object dataSource;
        IList rows;                                           // bound rows
        readonly List<string[]> items = new List<string[]>(); // AddItem rows
        DataModeEnum dataMode;
        string displayMember = "", valueMember = "", propBag;
        int selectedIndex = -1;
        bool settingText;

        public C1Combo()
        {
            split = new Split(this);
            Splits = new SplitCollection(split);
            list = new ListPart(this);
            button.Dock = DockStyle.Right;
            // A click on the button is a click on the combo (callers refresh the list on MouseDown).
            button.MouseDown += (s, e) =>
            {
                OnMouseDown(OnCombo(e));
                if (e.Button == MouseButtons.Left)
                    ToggleList();
            };
            button.MouseUp += (s, e) =>
            {
                OnMouseUp(OnCombo(e));
                OnMouseClick(OnCombo(e));
            };
            Controls.Add(button);
        }

        /// <summary>The user picked a row from the list.</summary>
        public event EventHandler SelectionChangeCommitted;

        /// <summary>The drop-down list closed.</summary>
        public event EventHandler Close;

        public event EventHandler SelectedValueChanged;

        /// <summary>The combo is left with text that matches no item.</summary>
        public event NotInListEventHandler NotInList;

        public ColumnCollection Columns { get; } = new ColumnCollection();

        public SplitCollection Splits { get; }

        public object DataSource
        {
            get { return dataSource; }
            set
            {
                dataSource = value;
                Bind();
            }
        }

        public string DisplayMember
        {
            get { return displayMember; }
            set
            {
                displayMember = value ?? "";
                if (SelectedIndex >= 0)
                    SetText(ItemText(selectedIndex));
                else
                    SyncIndexWithText();
            }
        }

        public string ValueMember
        {
            get { return valueMember; }
            set { valueMember = value ?? ""; }
        }

        public DataModeEnum DataMode
        {
            get { return dataMode; }
            set
            {
                dataMode = value;
                Bind();
            }
        }

        /// <summary>The layout kept by the designer: the names of the columns, separated by ';'.</summary>
        public string PropBag
        {
            get { return propBag; }
            set
            {
                propBag = value;
                if (rows == null)
                    Bind();
            }
        }

        public int ListCount
        {
            get { return dataMode == DataModeEnum.AddItem ? items.Count : rows == null ? 0 : rows.Count; }
        }

        public int SelectedIndex
        {
            get { return selectedIndex < ListCount ? selectedIndex : -1; }
            set
            {
                if (value < -1 || value >= ListCount)
                    throw new ArgumentOutOfRangeException(nameof(value), value, "The combo has " + ListCount + " rows.");
                SelectRow(value, true);
            }
        }

        /// <summary>The ValueMember cell of the selected row (the shown cell when no ValueMember is set).</summary>
        public object SelectedValue
        {
            get { int i = SelectedIndex; return i < 0 ? null : CellValue(i, ValueColumn); }
            set
            {
                C1DataColumn column = ValueColumn;
                int found = -1;
                for (int i = 0; i < ListCount && found < 0 && value != null && !(value is DBNull); i++)
                    if (SameValue(CellValue(i, column), value))
                        found = i;
                SelectRow(found, true);
            }
        }

        public bool DroppedDown
        {
            get { return list.Parent != null && list.Visible; }
            set { if (value) OpenCombo(); else CloseCombo(); }
        }

        public char AddItemSeparator { get; set; } = ';';

        /// <summary>Typing completes the text with the first item it starts.</summary>
        public bool AutoCompletion { get; set; }

        /// <summary>Typing opens the list.</summary>
        public bool AutoDropDown { get; set; }

        public bool AutoSelect { get; set; }

        public ComboStyleEnum ComboStyle { get; set; }

        public bool ColumnHeaders { get; set; } = true;

        /// <summary>The last shown column takes the list's spare width.</summary>
        public bool ExtendRightColumn { get; set; }

        /// <summary>Width of the drop-down list; 0 for the combo's width.</summary>
        public int DropDownWidth { get; set; }

        public DropdownPositionEnum DropdownPosition { get; set; }

        public short MaxDropDownItems { get; set; } = 8;

        /// <summary>Height of a list row; 0 for the font's.</summary>
        public int ItemHeight { get; set; }

        public Color EditorBackColor
        {
            get { return BackColor; }
            set { BackColor = value; }
        }

        public Color EditorForeColor
        {
            get { return ForeColor; }
            set { ForeColor = value; }
        }

        public Font EditorFont
        {
            get { return Font; }
            set { if (value != null) Font = value; }
        }

        // Look and behaviour settings the designer writes; kept, with no further effect here.
        public ArrayList Images { get; } = new ArrayList();
        public string Caption { get; set; } = "";
        public int CaptionHeight { get; set; }
        public int ColumnCaptionHeight { get; set; }
        public int ColumnFooterHeight { get; set; }
        public int ContentHeight { get; set; }
        public Color DeadAreaBackColor { get; set; }
        public Color RowSubDividerColor { get; set; }
        public GridLines RowDivider { get; } = new GridLines();
        public Cursor MouseCursor { get; set; }
        public long MatchEntryTimeout { get; set; } = 2000;
        public DropModeEnum DropMode { get; set; }
        public bool AllowColMove { get; set; }
        public bool FetchRowStyles { get; set; }
        public C1List.VisualStyle VisualStyle { get; set; }

        public void BeginInit() { }

        public void EndInit() { }

        public void OpenCombo()
        {
            if (DroppedDown || ReadOnly || !Enabled || Columns.Count == 0)
                return;
            if (!Focused)
                Focus();
            ShowList();
        }

        void ShowList()
        {
            list.Prepare();
            bool right = DropdownPosition == DropdownPositionEnum.RightDown || DropdownPosition == DropdownPositionEnum.FauxTopRight;
            DropDownOverlay.Show(this, list, list.Size, right);
            list.Open(SelectedIndex);
        }

        MouseEventArgs OnCombo(MouseEventArgs e)
        {
            return new MouseEventArgs(e.Button, e.Clicks, e.X + button.Left, e.Y + button.Top, e.Delta);
        }

        public void CloseCombo()
        {
            if (!DroppedDown)
                return;
            DropDownOverlay.Hide(list);
            OnClose(EventArgs.Empty);
        }

        /// <summary>Adds a row; its cells are separated by AddItemSeparator.</summary>
        public void AddItem(string item)
        {
            string[] cells = (item ?? "").Split(AddItemSeparator);
            items.Add(cells);
            for (int i = Columns.Count; i < cells.Length; i++)
                AddColumn(new C1DataColumn("Column" + i, null, false));
            RowsChanged();
        }

        public void ClearItems()
        {
            items.Clear();
            selectedIndex = -1;
            RowsChanged();
        }

        void RowsChanged()
        {
            foreach (C1DisplayColumn c in split.DisplayColumns)
                c.RowsChanged();
            list.Invalidate();
        }

        /// <summary>Text of a cell, by row and column index.</summary>
        public string GetItemText(int row, int col) { return CellText(row, Columns[col]); }

        /// <summary>Text of a cell, by row and column name.</summary>
        public string GetItemText(int row, string col) { return CellText(row, Columns[col]); }

        /// <summary>Scrolls the drop-down list by rows.</summary>
        public void ScrollCtl(int cols, int rowCount) { list.ScrollBy(rowCount); }

        protected virtual void OnClose(EventArgs e) { Close?.Invoke(this, e); }

        protected virtual void OnSelectionChangeCommitted(EventArgs e) { SelectionChangeCommitted?.Invoke(this, e); }

        protected virtual void OnSelectedValueChanged(EventArgs e) { SelectedValueChanged?.Invoke(this, e); }

        protected virtual void OnNotInList(NotInListEventArgs e) { NotInList?.Invoke(this, e); }

        // ---- rows and columns ----

        void Bind()
        {
            rows = null;
            Columns.List.Clear();
            split.DisplayColumns.List.Clear();
            if (dataMode == DataModeEnum.Normal && dataSource != null)
            {
                object source = dataSource;
                IListSource listSource = source as IListSource;
                if (listSource != null)
                    source = listSource.GetList();
                rows = source as IList ?? (source as IEnumerable)?.Cast<object>().ToList();
                if (rows == null)
                    throw new ArgumentException("A combo's DataSource must be a list, table or query.");
                Type itemType = ItemType(dataSource) ?? ItemType(rows);
                PropertyDescriptorCollection fields = (rows as ITypedList)?.GetItemProperties(null);
                if (fields == null && itemType != null && !IsPlain(itemType))
                    fields = TypeDescriptor.GetProperties(itemType);
                if (fields == null && itemType == null && rows.Count > 0 && !IsPlain(rows[0].GetType()))
                    fields = TypeDescriptor.GetProperties(rows[0]);
                if (fields == null)
                    AddColumn(new C1DataColumn("Value", null, true));
                else // child lists (a LINQ entity's EntitySet) and fields marked [Browsable(false)] are no columns
                    foreach (PropertyDescriptor field in fields)
                        if (field.IsBrowsable && (field.PropertyType == typeof(string) || field.PropertyType.IsArray || !typeof(IEnumerable).IsAssignableFrom(field.PropertyType)))
                            AddColumn(new C1DataColumn(field.Name, field, false));
            }
            else if (!string.IsNullOrEmpty(propBag))
            {
                foreach (string name in propBag.Split(new[] { ';', '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries))
                    AddColumn(new C1DataColumn(name.Trim(), null, false));
            }
            if (dataMode == DataModeEnum.AddItem)
                foreach (string[] cells in items)
                    for (int i = Columns.Count; i < cells.Length; i++)
                        AddColumn(new C1DataColumn("Column" + i, null, false));
            selectedIndex = -1;
            SyncIndexWithText();
            if (DroppedDown)
                ShowList(); // rebound while open: the list shows the new rows
        }

        void AddColumn(C1DataColumn column)
        {
            Columns.Add(column);
            split.DisplayColumns.List.Add(new C1DisplayColumn(this, column));
        }

        static Type ItemType(object source)
        {
            foreach (Type i in source.GetType().GetInterfaces().Concat(new[] { source.GetType() }))
                if (i.IsGenericType && i.GetGenericTypeDefinition() == typeof(IEnumerable<>))
                    return i.GetGenericArguments()[0];
            Type element = source.GetType().GetElementType();
            return element != null && element != typeof(object) ? element : null;
        }

        static bool IsPlain(Type t)
        {
            t = Nullable.GetUnderlyingType(t) ?? t;
            return t.IsPrimitive || t.IsEnum || t == typeof(string) || t == typeof(decimal) || t == typeof(DateTime);
        }

        internal object CellValue(int row, C1DataColumn column)
        {
            if (row < 0 || row >= ListCount)
                throw new ArgumentOutOfRangeException(nameof(row), row, "The combo has " + ListCount + " rows.");
            if (column == null)
                return null;
            if (dataMode == DataModeEnum.AddItem)
            {
                string[] cells = items[row];
                return column.Index < cells.Length ? cells[column.Index] : "";
            }
            object item = rows[row];
            if (column.IsItem)
                return item;
            return column.Descriptor == null || item == null ? null : column.Descriptor.GetValue(item);
        }

        internal string CellText(int row, C1DataColumn column)
        {
            object value = CellValue(row, column);
            return value == null || value is DBNull ? "" : Convert.ToString(value, CultureInfo.CurrentCulture);
        }

        internal C1DataColumn DisplayColumn
        {
            get
            {
                int i = displayMember.Length > 0 ? Columns.IndexOf(displayMember) : -1;
                return i >= 0 ? Columns[i] : Columns.Count > 0 ? Columns[0] : null;
            }
        }

        C1DataColumn ValueColumn
        {
            get
            {
                int i = valueMember.Length > 0 ? Columns.IndexOf(valueMember) : -1;
                return i >= 0 ? Columns[i] : DisplayColumn;
            }
        }

        string ItemText(int row) { return row < 0 ? "" : CellText(row, DisplayColumn); }

        static bool SameValue(object a, object b)
        {
            if (Equals(a, b))
                return true;
            if (a == null || b == null || a is DBNull || b is DBNull)
                return false;
            return string.Equals(Convert.ToString(a, CultureInfo.InvariantCulture), Convert.ToString(b, CultureInfo.InvariantCulture), StringComparison.Ordinal);
        }

        /// <summary>Width that shows a column's widest text (of the first 500 rows) and its caption.</summary>
        internal int MeasureColumn(C1DataColumn column)
        {
            int widest = ColumnHeaders ? TextRenderer.MeasureText(column.Caption ?? "", Font).Width : 0;
            int count = Math.Min(ListCount, 500);
            for (int i = 0; i < count; i++)
                widest = Math.Max(widest, TextRenderer.MeasureText(CellText(i, column), Font).Width);
            return widest + 8;
        }

        // ---- selection and text ----

        /// <summary>Row whose shown text is text (the same case first), or -1.</summary>
        int FindExact(string text)
        {
            int loose = -1;
            for (int i = 0; i < ListCount; i++)
            {
                string s = ItemText(i);
                if (s == text)
                    return i;
                if (loose < 0 && string.Equals(s, text, StringComparison.CurrentCultureIgnoreCase))
                    loose = i;
            }
            return loose;
        }

        int FindPrefix(string text)
        {
            for (int i = 0; i < ListCount; i++)
                if (ItemText(i).StartsWith(text, StringComparison.CurrentCultureIgnoreCase))
                    return i;
            return -1;
        }

        /// <summary>Makes row the selected one; with showText its text goes into the box.</summary>
        void SelectRow(int row, bool showText)
        {
            object old = SelectedValue;
            selectedIndex = row;
            if (showText)
                SetText(ItemText(row));
            if (!SameValue(old, SelectedValue) || (old == null) != (SelectedValue == null))
                OnSelectedValueChanged(EventArgs.Empty);
        }

        void SetText(string text)
        {
            if (text == base.Text)
                return;
            settingText = true;
            try { base.Text = text; }
            finally { settingText = false; }
        }

        void SyncIndexWithText()
        {
            if (ListCount == 0 && selectedIndex < 0)
                return;
            int row = base.Text.Length == 0 ? -1 : FindExact(base.Text);
            if (row != SelectedIndex)
                SelectRow(row, false);
        }

        protected override void OnTextChanged(EventArgs e)
        {
            if (!settingText)
                SyncIndexWithText();
            base.OnTextChanged(e);
        }

        /// <summary>The user picked row in the list: it is selected, the list closes, and
        /// SelectionChangeCommitted and Close are raised.</summary>
        internal void Commit(int row)
        {
            if (row < 0 || row >= ListCount)
                return;
            DropDownOverlay.Hide(list);
            SelectRow(row, true);
            SelectAll();
            OnSelectionChangeCommitted(EventArgs.Empty);
            OnClose(EventArgs.Empty);
        }

        void ToggleList()
        {
            if (DroppedDown)
                CloseCombo();
            else
                OpenCombo();
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled)
                return;
            bool used = true;
            if (DroppedDown)
            {
                switch (e.KeyCode)
                {
                    case Keys.Escape: CloseCombo(); break;
                    case Keys.Enter: if (list.Current >= 0) Commit(list.Current); else CloseCombo(); break;
                    case Keys.Up: list.Move(-1); break;
                    case Keys.Down: list.Move(1); break;
                    case Keys.PageUp: list.Move(-list.VisibleRows); break;
                    case Keys.PageDown: list.Move(list.VisibleRows); break;
                    default: used = false; break;
                }
            }
            else if (e.KeyCode == Keys.F4 || e.KeyCode == Keys.Down || e.KeyCode == Keys.Up)
                OpenCombo();
            else if (ComboStyle == ComboStyleEnum.DropdownList && (e.KeyCode == Keys.Delete || e.KeyCode == Keys.Back))
                used = true;
            else
                used = false;
            if (used)
            {
                e.Handled = true;
                e.SuppressKeyPress = true;
            }
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.Handled || char.IsControl(e.KeyChar) || ReadOnly)
                return;
            string typed = base.Text.Substring(0, SelectionStart) + e.KeyChar;
            int row = FindPrefix(typed);
            if (ComboStyle == ComboStyleEnum.DropdownList)
            {
                // Only items can be shown: a key picks the next item that starts with it.
                e.Handled = true;
                if (row < 0)
                    row = FindPrefix(e.KeyChar.ToString());
                if (row >= 0)
                    SelectRow(row, true);
                SelectAll();
                return;
            }
            if (AutoDropDown && !DroppedDown && ListCount > 0)
                OpenCombo();
            if (DroppedDown && row >= 0)
                list.Current = row;
            if (AutoCompletion && row >= 0)
            {
                e.Handled = true;
                SetText(ItemText(row));
                SyncIndexWithText();
                Select(typed.Length, Math.Max(0, base.Text.Length - typed.Length));
            }
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            if (DroppedDown)
                list.ScrollBy(e.Delta > 0 ? -3 : 3);
        }

        protected override void OnLeave(EventArgs e)
        {
            CloseCombo();
            base.OnLeave(e);
        }

        protected override void OnValidating(CancelEventArgs e)
        {
            base.OnValidating(e);
            if (!e.Cancel && base.Text.Length > 0 && FindExact(base.Text) < 0)
                OnNotInList(new NotInListEventArgs(base.Text));
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && !list.IsDisposed)
            {
                DropDownOverlay.Hide(list);
                list.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
