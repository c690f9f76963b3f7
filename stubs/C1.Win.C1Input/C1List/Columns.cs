// Stand-in for ComponentOne's C1.Win.C1List column model (not available here): the data columns of a
// C1Combo (Columns) and how its one split shows them (Splits[0].DisplayColumns: Visible, Width, Style,
// AutoSize), written from the parts' callers.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;

namespace C1.Win.C1List
{
    /// <summary>A column of the combo's rows: a field of the bound items, or a cell of AddItem rows.</summary>
    public class C1DataColumn
    {
        internal C1DataColumn(string dataField, PropertyDescriptor descriptor, bool isItem)
        {
            DataField = dataField;
            Caption = dataField;
            Descriptor = descriptor;
            IsItem = isItem;
        }

        public string DataField { get; }

        public string Caption { get; set; }

        internal PropertyDescriptor Descriptor { get; }

        /// <summary>The column holds the bound item itself (a list of strings, numbers...).</summary>
        internal bool IsItem { get; }

        internal int Index { get; set; }

        internal bool IsNumber
        {
            get
            {
                Type t = Descriptor == null ? null : Nullable.GetUnderlyingType(Descriptor.PropertyType) ?? Descriptor.PropertyType;
                return t != null && C1.Win.C1Input.C1TextBox.IsNumber(t);
            }
        }
    }

    public class ColumnCollection : IEnumerable
    {
        internal readonly List<C1DataColumn> List = new List<C1DataColumn>();

        public int Count { get { return List.Count; } }

        public C1DataColumn this[int index] { get { return List[index]; } }

        public C1DataColumn this[string name]
        {
            get
            {
                int i = IndexOf(name);
                if (i < 0)
                    throw new ArgumentException("The combo has no column named '" + name + "'.", nameof(name));
                return List[i];
            }
        }

        internal int IndexOf(string name)
        {
            int i = List.FindIndex(c => string.Equals(c.DataField, name, StringComparison.OrdinalIgnoreCase));
            return i >= 0 ? i : List.FindIndex(c => string.Equals(c.Caption, name, StringComparison.OrdinalIgnoreCase));
        }

        internal void Add(C1DataColumn column)
        {
            column.Index = List.Count;
            List.Add(column);
        }

        public IEnumerator GetEnumerator() { return List.GetEnumerator(); }
    }

    public class Style
    {
        public AlignHorzEnum HorizontalAlignment { get; set; }
    }

    public class GridLines
    {
        public LineStyleEnum Style { get; set; }

        public Color Color { get; set; }
    }

    /// <summary>How the drop-down list shows one data column.</summary>
    public class C1DisplayColumn
    {
        readonly C1Combo owner;
        int width = -1, fitWidth = -1;

        internal C1DisplayColumn(C1Combo owner, C1DataColumn column)
        {
            this.owner = owner;
            DataColumn = column;
        }

        public C1DataColumn DataColumn { get; }

        public bool Visible { get; set; } = true;

        /// <summary>Width in pixels; until set, as wide as the column's widest text.</summary>
        public int Width
        {
            get
            {
                if (width >= 0)
                    return width;
                if (fitWidth < 0)
                    fitWidth = owner.MeasureColumn(DataColumn);
                return fitWidth;
            }
            set { width = Math.Max(0, value); }
        }

        /// <summary>Forgets the measured width when the rows change.</summary>
        internal void RowsChanged() { fitWidth = -1; }

        public Style Style { get; } = new Style();

        public bool AllowSizing { get; set; } = true;

        /// <summary>Makes the column as wide as its widest text.</summary>
        public void AutoSize() { width = owner.MeasureColumn(DataColumn); }
    }

    public class C1DisplayColumnCollection : IEnumerable
    {
        readonly C1Combo owner;
        internal readonly List<C1DisplayColumn> List = new List<C1DisplayColumn>();

        internal C1DisplayColumnCollection(C1Combo owner) { this.owner = owner; }

        public int Count { get { return List.Count; } }

        public C1DisplayColumn this[int index] { get { return List[index]; } }

        public C1DisplayColumn this[string name] { get { return List[owner.Columns[name].Index]; } }

        public IEnumerator GetEnumerator() { return List.GetEnumerator(); }
    }

    public class Split
    {
        internal Split(C1Combo owner) { DisplayColumns = new C1DisplayColumnCollection(owner); }

        public C1DisplayColumnCollection DisplayColumns { get; }
    }

    /// <summary>The combo's splits: one, as the parts use it.</summary>
    public class SplitCollection : IEnumerable
    {
        readonly Split[] splits;

        internal SplitCollection(Split split) { splits = new[] { split }; }

        public int Count { get { return splits.Length; } }

        public Split this[int index] { get { return splits[index]; } }

        public IEnumerator GetEnumerator() { return splits.GetEnumerator(); }
    }
}
