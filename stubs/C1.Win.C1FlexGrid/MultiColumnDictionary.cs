// Stand-in for the ComponentOne grid's multi-column data map (C1.Win.C1FlexGrid.MultiColumnDictionary):
// a dictionary from keys to rows of text, used as a column's DataMap; the grid shows one column of
// the row and offers the rows in a list when the cell is edited.
using System;
using System.Collections;
using System.Collections.Specialized;
using System.Globalization;

namespace C1.Win.C1FlexGrid
{
    /// <summary>
    /// Built from a text list: items separated by line breaks (or by '|' when there is no line break),
    /// columns within an item separated by tabs. Each value is the whole item (its columns joined by
    /// tabs); the key is the item's first column, or its position (0, 1, ...) when autoKeys is set.
    /// Entries can also be added as key/value pairs (Add).
    /// </summary>
    public class MultiColumnDictionary : ListDictionary
    {
        public MultiColumnDictionary() { }

        public MultiColumnDictionary(string itemList, int displayColumn, bool autoKeys)
        {
            DisplayColumn = displayColumn;
            if (string.IsNullOrEmpty(itemList)) return;
            string[] items = itemList.IndexOfAny(new[] { '\r', '\n' }) >= 0
                ? itemList.Replace("\r\n", "\n").Split('\n', '\r')
                : itemList.Split('|');
            int position = 0;
            foreach (string item in items)
            {
                if (item.Length == 0) continue;
                object key = autoKeys ? (object)position : item.Split('\t')[0];
                position++;
                if (!Contains(key)) Add(key, item);
            }
        }

        public MultiColumnDictionary(string itemList, int displayColumn) : this(itemList, displayColumn, false) { }

        /// <summary>The column of each item that the grid shows.</summary>
        public int DisplayColumn { get; set; }

        /// <summary>Sets the item at a position: the position is its key.</summary>
        public void Insert(int index, string item) => this[index] = item;

        /// <summary>The items by position (Clear, Insert, Add), as the parts fill a list.</summary>
        public ItemCollection Items => new ItemCollection(this);

        public sealed class ItemCollection
        {
            private readonly MultiColumnDictionary _map;
            internal ItemCollection(MultiColumnDictionary map) { _map = map; }
            public int Count => _map.Count;
            public void Clear() => _map.Clear();
            public void Insert(int index, object item) => _map[index] = item;
            public int Add(object item) { int key = _map.Count; _map[key] = item; return key; }
        }

        /// <summary>The text shown for a value: its display column, or its last column if it has fewer.</summary>
        internal string DisplayText(object value)
        {
            string s = Convert.ToString(value, CultureInfo.CurrentCulture) ?? "";
            string[] parts = s.Split('\t');
            return parts[Math.Max(0, Math.Min(DisplayColumn, parts.Length - 1))];
        }
    }

    /// <summary>Key lookups for any column DataMap (an IDictionary of any key type).</summary>
    internal static class DataMaps
    {
        /// <summary>Finds the entry for a cell value: by the key itself, else by the key's text.</summary>
        public static bool TryGetEntry(IDictionary map, object key, out object mapKey, out object value)
        {
            mapKey = null; value = null;
            if (map == null || key == null || key is DBNull) return false;
            try
            {
                if (map.Contains(key)) { mapKey = key; value = map[key]; return true; }
            }
            catch (ArgumentException) { }
            catch (InvalidCastException) { }
            string text = Convert.ToString(key, CultureInfo.InvariantCulture);
            foreach (DictionaryEntry e in map)
            {
                if (string.Equals(Convert.ToString(e.Key, CultureInfo.InvariantCulture), text, StringComparison.Ordinal))
                {
                    mapKey = e.Key; value = e.Value; return true;
                }
            }
            return false;
        }

        public static string Display(IDictionary map, object value)
        {
            if (map is MultiColumnDictionary mc) return mc.DisplayText(value);
            return Convert.ToString(value, CultureInfo.CurrentCulture) ?? "";
        }
    }
}
