// Stand-in for the ComponentOne grid control (C1.Win.C1FlexGrid.C1FlexGrid): in-place editing of
// cells with a text box, a drop-down list (DataMap, ComboList) or the column's own Editor control,
// check-box cells, and the edit events (BeforeEdit, StartEdit, SetupEditor, ValidateEdit, CellChanged,
// AfterEdit, ComboCloseUp, CellChecked).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace C1.Win.C1FlexGrid
{
    public partial class C1FlexGrid
    {
        private Control _editor;
        private bool _editorIsOwn;
        private int _editRow = -1, _editCol = -1;
        private bool _finishing;
        private bool _comboPicked;
        private readonly List<object> _comboKeys = new List<object>();
        private TextBox _textEditor;
        private ComboBox _comboEditor;

        /// <summary>The control editing the current cell, or null when no cell is being edited.</summary>
        public Control Editor => _editor;

        internal bool IsCellEditable(int row, int col)
        {
            if (row < _rows.Fixed || col < _cols.Fixed || row >= _rows.Count || col >= _cols.Count) return false;
            Row r = _rows._list[row];
            Column c = _cols._list[col];
            if (!AllowEditing || !r.AllowEditing || !c.AllowEditing || r._subtotal) return false;
            if (r._bound && c._property != null && c._property.IsReadOnly) return false;
            return true;
        }

        /// <summary>Opens the editor on a cell; false when the cell cannot be edited or BeforeEdit cancels.</summary>
        internal bool StartEditing(int row, int col, string initialText, bool dropDown)
        {
            if (_editor != null)
            {
                if (row == _editRow && col == _editCol) return true;
                if (!FinishEditing(false)) return false;
            }
            if (!IsCellEditable(row, col)) return false;
            if (row != _row || col != _col)
            {
                if (!MoveTo(row, col, row, col, true, true) || row != _row || col != _col) return false;
            }
            var args = new RowColEventArgs(row, col);
            OnBeforeEdit(args);
            if (args.Cancel || GetCellCheck(row, col) != CheckEnum.None) return false;
            StartEdit?.Invoke(this, args);
            if (args.Cancel) return false;

            ShowCell(row, col);
            Column c = _cols._list[col];
            object value = GetData(row, col);
            Control editor;
            if (c.Editor != null)
            {
                editor = c.Editor;
                _editorIsOwn = false;
                AdoptEditor(editor);
                editor.Text = GetDataDisplay(row, col);
                editor.KeyUp += CustomEditor_KeyUp;
                editor.Leave += Editor_Leave;
            }
            else if (c.DataMap != null || !string.IsNullOrEmpty(c.ComboList))
            {
                var combo = ComboEditor();
                combo.Items.Clear();
                _comboKeys.Clear();
                if (c.DataMap != null)
                {
                    combo.DropDownStyle = ComboBoxStyle.DropDownList;
                    DataMaps.TryGetEntry(c.DataMap, value, out object currentKey, out _);
                    foreach (DictionaryEntry entry in c.DataMap)
                    {
                        _comboKeys.Add(entry.Key);
                        combo.Items.Add(DataMaps.Display(c.DataMap, entry.Value));
                        if (currentKey != null && Equals(entry.Key, currentKey)) combo.SelectedIndex = combo.Items.Count - 1;
                    }
                }
                else
                {
                    // Every ComboList here opens as an editable combo, and the string is split on
                    // '|' with no special cases: a leading '|' becomes an empty first item and
                    // "..." becomes an ordinary item. ComponentOne's grid, unlike this stub, uses
                    // a closed list unless the string starts with '|', and gives "..." an ellipsis
                    // button that raises CellButtonClick.
                    combo.DropDownStyle = ComboBoxStyle.DropDown;
                    foreach (string item in c.ComboList.Split('|')) combo.Items.Add(item);
                    combo.Text = GetDataDisplay(row, col);
                }
                editor = combo;
                _editorIsOwn = true;
            }
            else
            {
                var tb = TextEditor();
                tb.Text = EditText(value, c);
                TextAlignEnum align = c.TextAlign;
                if (align == TextAlignEnum.GeneralCenter && value != null) align = IsNumeric(value.GetType()) ? TextAlignEnum.RightCenter : TextAlignEnum.LeftCenter;
                tb.TextAlign = align == TextAlignEnum.RightCenter ? HorizontalAlignment.Right : align == TextAlignEnum.CenterCenter ? HorizontalAlignment.Center : HorizontalAlignment.Left;
                editor = tb;
                _editorIsOwn = true;
            }
            _editor = editor;
            _editRow = row; _editCol = col;
            _comboPicked = false;
            editor.Font = Font;
            PlaceEditor();
            editor.Visible = true;
            editor.BringToFront();
            SetupEditor?.Invoke(this, new RowColEventArgs(row, col));
            if (_editor != editor) return false;
            editor.Focus();
            if (editor is TextBoxBase t)
            {
                if (initialText != null) { t.Text = initialText; t.SelectionStart = t.Text.Length; }
                else t.SelectAll();
            }
            else if (editor is ComboBox cb)
            {
                if (initialText != null && cb.DropDownStyle == ComboBoxStyle.DropDown) { cb.Text = initialText; cb.SelectionStart = cb.Text.Length; }
                else if (initialText != null)
                {
                    // a typed key picks the first item that starts with it
                    for (int i = 0; i < cb.Items.Count; i++)
                        if (Convert.ToString(cb.Items[i]).StartsWith(initialText, StringComparison.CurrentCultureIgnoreCase)) { cb.SelectedIndex = i; _comboPicked = true; break; }
                }
                if (dropDown) cb.DroppedDown = true;
            }
            Invalidate();
            return true;
        }

        /// <summary>The text an editor starts from: the value without display formatting.</summary>
        private static string EditText(object value, Column c)
        {
            if (value == null || value is DBNull) return "";
            if (value is DateTime d) return FormatValue(d, null);
            if (value is IFormattable f && IsNumeric(value.GetType()))
                return string.IsNullOrEmpty(c.Format) ? f.ToString(null, CultureInfo.CurrentCulture) : f.ToString(c.Format, CultureInfo.CurrentCulture);
            return Convert.ToString(value, CultureInfo.CurrentCulture);
        }

        private TextBox TextEditor()
        {
            if (_textEditor != null) return _textEditor;
            _textEditor = new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.None, Visible = false, Multiline = false };
            _textEditor.KeyDown += Editor_KeyDown;
            _textEditor.KeyPress += Editor_KeyPress;
            _textEditor.Leave += Editor_Leave;
            Controls.Add(_textEditor);
            return _textEditor;
        }

        private ComboBox ComboEditor()
        {
            if (_comboEditor != null) return _comboEditor;
            _comboEditor = new ComboBox { Visible = false, FlatStyle = FlatStyle.Flat, IntegralHeight = false, MaxDropDownItems = 12 };
            _comboEditor.KeyDown += Editor_KeyDown;
            _comboEditor.KeyPress += Editor_KeyPress;
            _comboEditor.Leave += Editor_Leave;
            _comboEditor.SelectionChangeCommitted += (s, e) => _comboPicked = true;
            _comboEditor.DropDownClosed += Combo_DropDownClosed;
            Controls.Add(_comboEditor);
            return _comboEditor;
        }

        private void Combo_DropDownClosed(object sender, EventArgs e)
        {
            if (_editor != _comboEditor) return;
            int row = _editRow, col = _editCol;
            if (_comboPicked) FinishEditing(false);
            ComboCloseUp?.Invoke(this, new RowColEventArgs(row, col));
        }

        /// <summary>Puts the editor over its cell (after scrolling or resizing).</summary>
        private void PlaceEditor()
        {
            if (_editor == null || _editRow >= _rows.Count || _editCol >= _cols.Count) return;
            Rectangle r = CellRect(_editRow, _editCol);
            if (_editor is TextBox)
            {
                int h = _editor.PreferredSize.Height;
                _editor.SetBounds(r.X + 2, r.Y + Math.Max(0, (r.Height - h) / 2), Math.Max(4, r.Width - 4), h);
            }
            else _editor.SetBounds(r.X, r.Y, Math.Max(20, r.Width - 1), Math.Max(r.Height - 1, _editor is ComboBox ? 0 : 4));
        }

        /// <summary>Closes the editor. Unless cancelled, the text is validated (ValidateEdit, the column's
        /// DataType) and stored, and AfterEdit is raised; false when validation keeps the editor open.</summary>
        internal bool FinishEditing(bool cancel)
        {
            if (_editor == null || _finishing) return true;
            _finishing = true;
            try
            {
                int row = _editRow, col = _editCol;
                if (cancel || row >= _rows.Count || col >= _cols.Count) { CloseEditor(); return true; }

                var validate = new ValidateEditEventArgs(row, col, CheckEnum.None);
                ValidateEdit?.Invoke(this, validate);
                if (validate.Cancel) { _editor?.Focus(); return false; }
                if (_editor == null) return true;

                object value = EditorValue(row, col, out bool keepOld);
                Column c = _cols._list[col];
                Row r = _rows._list[row];
                Type type = r._bound && c._property != null ? c._property.PropertyType : c.DataType;
                if (!keepOld && type != null && !TryCoerce(value, type, out _))
                {
                    System.Media.SystemSounds.Beep.Play();
                    _editor.Focus();
                    return false;
                }
                bool hadFocus = _editor.ContainsFocus;
                CloseEditor();
                if (!keepOld) SetData(row, col, value);
                AfterEdit?.Invoke(this, new RowColEventArgs(row, col));
                if (HasNewRowTemplate && row == _rows.Count - 1 && row >= _rows.Fixed) _rows.Append();
                if (hadFocus && CanFocus) Focus();
                return true;
            }
            finally
            {
                _finishing = false;
            }
        }

        private object EditorValue(int row, int col, out bool keepOld)
        {
            keepOld = false;
            if (_editor == _comboEditor && _cols._list[col].DataMap != null)
            {
                int i = _comboEditor.SelectedIndex;
                if (i >= 0 && i < _comboKeys.Count) return _comboKeys[i];
                keepOld = true;
                return null;
            }
            return _editor.Text;
        }

        private void CloseEditor()
        {
            Control ed = _editor;
            _editor = null;
            _editRow = _editCol = -1;
            if (ed == null) return;
            if (!_editorIsOwn)
            {
                ed.KeyUp -= CustomEditor_KeyUp;
                ed.Leave -= Editor_Leave;
            }
            ed.Visible = false;
            Invalidate();
        }

        /// <summary>Hosts a column's own editor control in the grid, hidden until a cell is edited.</summary>
        internal void AdoptEditor(Control editor)
        {
            if (editor == null || editor.Parent == this) return;
            if (editor != _editor) editor.Visible = false;
            Controls.Add(editor);
        }

        /// <summary>Enter and Escape in a column's own editor act once the control has had them (a
        /// combo first takes Enter to pick its item).</summary>
        private void CustomEditor_KeyUp(object sender, KeyEventArgs e)
        {
            if (sender != _editor) return;
            if (e.KeyCode == Keys.Enter)
            {
                if (FinishEditing(false)) KeyAction(KeyActionEnter, false);
            }
            else if (e.KeyCode == Keys.Escape)
            {
                FinishEditing(true);
                Focus();
            }
        }

        private void Editor_Leave(object sender, EventArgs e)
        {
            if (sender != _editor) return;
            if (!FinishEditing(false)) return;
        }

        /// <summary>Keys typed into the editor reach the grid's own KeyDown handlers first.</summary>
        private void Editor_KeyDown(object sender, KeyEventArgs e)
        {
            if (sender != _editor) return;
            base.OnKeyDown(e);
            if (e.Handled) { e.SuppressKeyPress = true; return; }
            switch (e.KeyCode)
            {
                case Keys.Escape:
                    FinishEditing(true);
                    Focus();
                    e.Handled = e.SuppressKeyPress = true;
                    break;
                case Keys.Enter:
                    if (sender is ComboBox cbe && cbe.DroppedDown) { _comboPicked = true; cbe.DroppedDown = false; e.Handled = e.SuppressKeyPress = true; break; }
                    if (FinishEditing(false)) KeyAction(KeyActionEnter, false);
                    e.Handled = e.SuppressKeyPress = true;
                    break;
                case Keys.Tab:
                    if (FinishEditing(false))
                    {
                        if (KeyActionTab == KeyActionEnum.None) Parent?.SelectNextControl(this, !e.Shift, true, true, true);
                        else KeyAction(KeyActionTab, e.Shift);
                    }
                    e.Handled = e.SuppressKeyPress = true;
                    break;
                case Keys.Up:
                case Keys.Down:
                    if (sender is ComboBox) break;
                    if (FinishEditing(false)) OnKeyDown(new KeyEventArgs(e.KeyData));
                    e.Handled = e.SuppressKeyPress = true;
                    break;
            }
        }

        /// <summary>Characters typed into the editor reach the grid's own KeyPress handlers, which may refuse them.</summary>
        private void Editor_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (sender != _editor) return;
            base.OnKeyPress(e);
        }

        protected override bool ProcessDialogKey(Keys keyData)
        {
            Keys key = keyData & Keys.KeyCode;
            if (_editor != null && (key == Keys.Tab || (_editorIsOwn && (key == Keys.Enter || key == Keys.Escape))) && (keyData & (Keys.Control | Keys.Alt)) == 0)
            {
                Editor_KeyDown(_editor, new KeyEventArgs(keyData));
                return true;
            }
            return base.ProcessDialogKey(keyData);
        }

        /// <summary>Turns a check-box cell over, as a click or the space bar does.</summary>
        private void ToggleCheck(int row, int col)
        {
            if (!IsCellEditable(row, col)) return;
            var args = new RowColEventArgs(row, col);
            OnBeforeEdit(args);
            if (args.Cancel) return;
            CheckEnum next = GetCellCheck(row, col) == CheckEnum.Checked ? CheckEnum.Unchecked : CheckEnum.Checked;
            var validate = new ValidateEditEventArgs(row, col, next);
            ValidateEdit?.Invoke(this, validate);
            if (validate.Cancel) return;
            if (IsBoolCell(row, col)) SetData(row, col, next == CheckEnum.Checked);
            else
            {
                _rows._list[row].GetCell(_cols._list[col], true).Check = next;
                Invalidate();
            }
            CellChecked?.Invoke(this, new RowColEventArgs(row, col));
            AfterEdit?.Invoke(this, new RowColEventArgs(row, col));
        }
    }
}
