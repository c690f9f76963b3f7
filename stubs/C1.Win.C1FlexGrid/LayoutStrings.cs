// Stand-in for the layout strings of the ComponentOne grid (C1FlexGrid.ColumnInfo and StyleInfo), which
// the designers read from each form's resources. This file defines the format the stand-in reads:
//
// ColumnInfo (the form the parts' own literals already use):
//     <cols>,<fixedCols>,0,0,0,<defaultWidth>,Columns:<index>{<Attr>:<value>;...}<TAB><index>{...}...
//   <cols>          number of columns (grown further if an entry names a higher index)
//   <fixedCols>     number of fixed (header) columns on the left
//   fields 3 to 5   ignored
//   <defaultWidth>  width in pixels of a column with no Width of its own
//   Entries may be separated by tabs, spaces or line breaks. Attributes, separated by ';':
//     Name:"Amount"          the name code uses: Cols["Amount"], grid[r, "Amount"], GetData(r, "Amount")
//     Caption:"Amount Due"   header text (defaults to the Name)
//     DataField:"amount"     the property or field of the bound data the column shows (defaults to the Name)
//     Width:80   Visible:False   AllowEditing:False   AllowSorting:False
//     DataType:System.Decimal   (any type name Type.GetType knows: System.String, System.Int64,
//                                System.DateTime, System.Boolean...; Boolean columns show check boxes)
//     Format:"N2"            a .NET format string for showing values
//     TextAlign:RightCenter  TextAlignFixed:CenterCenter   (LeftCenter, CenterCenter, RightCenter)
//     ComboList:"A|B|C"      choices offered when editing
//     Style:"BackColor:White;ForeColor:Red;TextAlign:CenterCenter;"
//   "Attr:=value" is read as "Attr:value"; an entry written "{ /Attr:value/Attr:value/}" uses '/' as
//   separator; attributes not listed here (AllowDragging, DataIndex...) are ignored.
//   Example: 5,1,0,0,0,85,Columns:1{Name:"Vendor";Caption:"Vendor";Width:150;}	2{Name:"Amount";DataType:System.Decimal;Format:"N2";}
//
// StyleInfo: entries <StyleName>{<Attr>:<value>;...} separated by tabs or line breaks. Built-in names
//   (Normal, Alternate, Fixed, Highlight, Focus, Editor, Disabled) change those styles; other names add
//   a named style for SetCellStyle(r, c, "Name"). Attributes: BackColor, ForeColor (a colour name such
//   as White or Red, #RRGGBB, "r, g, b", or &HBBGGRR& as an OLE colour), TextAlign, Format, Font
//   ("Arial, 9pt, style=Bold").
//   Example: Normal{BackColor:White;}	Highlight{BackColor:LightSteelBlue;ForeColor:Black;}	Total{BackColor:LightYellow;}
//
// Null or empty strings change nothing; so does a ColumnInfo without a comma, which is no layout (the
// key text a hidden-string helper gives, e.g. "987298").
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Text;

namespace C1.Win.C1FlexGrid
{
    internal static class LayoutStrings
    {
        public static void ApplyColumnInfo(C1FlexGrid grid, string info)
        {
            if (string.IsNullOrWhiteSpace(info) || info.IndexOf(',') < 0) return;
            int colon = info.IndexOf("Columns:", StringComparison.OrdinalIgnoreCase);
            string head = colon >= 0 ? info.Substring(0, colon) : info;
            string body = colon >= 0 ? info.Substring(colon + "Columns:".Length) : "";

            string[] fields = head.Split(',');
            int n;
            if (fields.Length > 0 && int.TryParse(fields[0].Trim(), out n) && n >= 0) grid.Cols.Count = n;
            if (fields.Length > 1 && int.TryParse(fields[1].Trim(), out n) && n >= 0) grid.Cols.Fixed = n;
            if (fields.Length > 5 && int.TryParse(fields[5].Trim(), out n) && n > 0) grid.Cols.DefaultSize = n;

            foreach (var entry in Entries(body))
            {
                if (!int.TryParse(entry.Key, out int index) || index < 0) continue;
                if (grid.Cols.Count <= index) grid.Cols.Count = index + 1;
                ApplyColumn(grid.Cols[index], entry.Value);
            }
        }

        private static void ApplyColumn(Column col, string definition)
        {
            string t = definition.Trim();
            char sep = t.StartsWith("/") ? '/' : ';';
            foreach (var pair in SplitPairs(t, sep))
            {
                string v = pair.Value;
                switch (pair.Key.ToLowerInvariant())
                {
                    case "name": col.Name = v; break;
                    case "caption": col.Caption = v; break;
                    case "datafield": col._dataField = v; break;
                    case "width": if (int.TryParse(v, out int w)) col.Width = w; break;
                    case "visible": if (bool.TryParse(v, out bool vis)) col.Visible = vis; break;
                    case "allowediting": if (bool.TryParse(v, out bool ed)) col.AllowEditing = ed; break;
                    case "allowsorting":
                        if (bool.TryParse(v, out bool so)) col.AllowSorting = so ? AllowSortingEnum.SingleColumn : AllowSortingEnum.None;
                        break;
                    case "datatype": col.DataType = ParseType(v); break;
                    case "format": col.Format = v; break;
                    case "textalign": if (Enum.TryParse(v, true, out TextAlignEnum a)) col.TextAlign = a; break;
                    case "textalignfixed": if (Enum.TryParse(v, true, out TextAlignEnum af)) col.TextAlignFixed = af; break;
                    case "combolist": if (v.Contains("|")) col.ComboList = v; break;
                    case "style": col.Style.ParseDefinition(v); break;
                }
            }
        }

        public static void ApplyStyleInfo(C1FlexGrid grid, string info)
        {
            if (string.IsNullOrWhiteSpace(info)) return;
            foreach (var entry in Entries(info))
            {
                if (entry.Key.Length == 0) continue;
                grid.Styles.Add(entry.Key).ParseDefinition(entry.Value);
            }
        }

        /// <summary>Writes the columns back in the ColumnInfo format above.</summary>
        public static string BuildColumnInfo(C1FlexGrid grid)
        {
            var sb = new StringBuilder();
            sb.Append(grid.Cols.Count).Append(',').Append(grid.Cols.Fixed).Append(",0,0,0,").Append(grid.Cols.DefaultSize).Append(",Columns:");
            for (int i = 0; i < grid.Cols.Count; i++)
            {
                var c = grid.Cols[i];
                var a = new StringBuilder();
                if (c.Name != null) a.Append("Name:").Append(Quote(c.Name)).Append(';');
                if (c.CaptionOrNull != null) a.Append("Caption:").Append(Quote(c.CaptionOrNull)).Append(';');
                if (c.Width >= 0) a.Append("Width:").Append(c.Width).Append(';');
                if (!c.Visible) a.Append("Visible:False;");
                if (!c.AllowEditing) a.Append("AllowEditing:False;");
                if (c.DataType != null) a.Append("DataType:").Append(c.DataType.FullName).Append(';');
                if (c.Format != null) a.Append("Format:").Append(Quote(c.Format)).Append(';');
                if (c.HasTextAlign) a.Append("TextAlign:").Append(c.TextAlign).Append(';');
                if (a.Length == 0) continue;
                sb.Append(i).Append('{').Append(a).Append("}\t");
            }
            return sb.ToString();
        }

        private static string Quote(string s) => "\"" + s.Replace("\"", "'") + "\"";

        /// <summary>Splits "key{...}key{...}" into its keys and bodies (quotes and nested braces respected).</summary>
        private static IEnumerable<KeyValuePair<string, string>> Entries(string text)
        {
            int i = 0;
            while (i < text.Length)
            {
                int open = text.IndexOf('{', i);
                if (open < 0) yield break;
                string key = text.Substring(i, open - i).Trim();
                int depth = 0, j = open;
                bool quoted = false;
                for (; j < text.Length; j++)
                {
                    char ch = text[j];
                    if (ch == '"') quoted = !quoted;
                    else if (!quoted && ch == '{') depth++;
                    else if (!quoted && ch == '}' && --depth == 0) break;
                }
                yield return new KeyValuePair<string, string>(key, text.Substring(open + 1, Math.Max(0, Math.Min(j, text.Length) - open - 1)));
                i = j + 1;
            }
        }

        /// <summary>Splits "A:1;B:\"x;y\";" into (A, 1), (B, x;y).</summary>
        public static IEnumerable<KeyValuePair<string, string>> SplitPairs(string text, char sep)
        {
            var parts = new List<string>();
            var cur = new StringBuilder();
            bool quoted = false;
            foreach (char ch in text)
            {
                if (ch == '"') { quoted = !quoted; cur.Append(ch); }
                else if (ch == sep && !quoted) { parts.Add(cur.ToString()); cur.Clear(); }
                else cur.Append(ch);
            }
            parts.Add(cur.ToString());
            foreach (string part in parts)
            {
                int c = part.IndexOf(':');
                if (c <= 0) continue;
                string key = part.Substring(0, c).Trim();
                string value = part.Substring(c + 1);
                if (value.StartsWith("=")) value = value.Substring(1);
                value = value.Trim();
                if (value.Length >= 2 && value[0] == '"' && value[value.Length - 1] == '"') value = value.Substring(1, value.Length - 2);
                yield return new KeyValuePair<string, string>(key, value);
            }
        }

        public static Type ParseType(string name)
        {
            if (string.IsNullOrEmpty(name)) return null;
            return Type.GetType(name, false, true) ?? Type.GetType("System." + name, false, true);
        }

        public static Color ParseColor(string v)
        {
            v = v.Trim();
            if (v.StartsWith("&H", StringComparison.OrdinalIgnoreCase))
            {
                string hex = v.Substring(2).TrimEnd('&');
                if (int.TryParse(hex, NumberStyles.HexNumber, CultureInfo.InvariantCulture, out int ole))
                    return Color.FromArgb(ole & 0xFF, (ole >> 8) & 0xFF, (ole >> 16) & 0xFF);
                return Color.Empty;
            }
            try
            {
                return (Color)TypeDescriptor.GetConverter(typeof(Color)).ConvertFromInvariantString(v);
            }
            catch (Exception)
            {
                return Color.Empty;
            }
        }

        public static Font ParseFont(string v)
        {
            try
            {
                return (Font)TypeDescriptor.GetConverter(typeof(Font)).ConvertFromInvariantString(v);
            }
            catch (Exception)
            {
                return null;
            }
        }
    }
}
