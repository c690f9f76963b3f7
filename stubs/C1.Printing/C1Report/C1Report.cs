// Stand-in for ComponentOne's C1.C1Report.C1Report (not available here): loads a named report
// from a layout file in the plain XML form below, binds it to DataSource.Recordset (a DataTable,
// DataView, DataSet or list of objects) or to DataSource.RecordSource run on
// DataSource.ConnectionString, and renders it to pages for its Document (a PrintDocument), the
// printer, page pictures or a PDF file.
//
// Layout file (any extension: .xml, .c1r, .rpx), one or more named reports:
//
//   <Reports>
//     <Report Name="VendorLedger" Title="Vendor Ledger" Orientation="Portrait"
//             FontName="Arial" FontSize="9" Margins="0.5" PageNumbers="true">
//       <PageHeader Height="0.5"> fields </PageHeader>   top of every page (optional)
//       <Header Height="1"> fields </Header>             once, before the first record (optional)
//       <Group By="vendorCode" Text="Vendor: {vendorName}" Footer="true"/>   (optional, outer first)
//       <Detail> fields </Detail>                         once for each record
//       <Footer Height="0.5"> fields </Footer>            once, after the last record (optional)
//       <PageFooter Height="0.3"> fields </PageFooter>    bottom of every page (optional)
//     </Report>
//   </Reports>
//
// Report: Name (what Load asks for), Title (printed at the top of every page), Orientation
// (Portrait, Landscape, or Auto: landscape when the detail columns are wider than a portrait
// page), FontName/FontSize (default Arial 9), Margins in inches (default 0.5), PageNumbers
// ("Page n of m" at the foot of every page, default true).
//
// Field: Name (what Sections(...).Fields(name) and Fields(name) find), Text (fixed text, which the
// code may replace), Value (the Recordset column or property printed; when neither Text nor Value
// is given and the record has a column called Name, that column; outside the Detail the record is
// the first one in the Header, the first of the page in the PageHeader, the last in the Footer,
// none in the PageFooter), Format (.NET format string),
// Caption (column heading), Width/Height/Left/Top in inches, Align (Left, Center, Right), Bold,
// Italic, FontName, FontSize, Sum="true" (the column's total in group and report footers),
// Picture="true" (an image: the value, a picture the code sets through Field.Picture, or a file
// named by Text), PictureScale (Clip, Scale, Stretch).
//
// A Detail field without Left is a table column: the columns stand left to right in the order
// listed, each Width wide (the ones without Width share what is left), one row for each record,
// with the captions as a heading row on every page. Detail fields with Left/Top are placed within
// a section Height high (Detail NewPage="true" starts a page for every record, as for checks).
// A Group starts a block whenever its By column changes (records are kept in order within each
// group), headed by Text ({column} puts in the group's value; default "By: value"), with totals
// of the Sum columns after it when Footer="true".
//
// A Detail may hold marks: rows the code flags with a marker text in one of their columns.
//   <Mark Value="payableTo" Is="TOTALMARK" Text="Total" Bold="true"/>
// A record whose Value column holds the Is text is a marked row: its cell of that column prints
// Text instead of the marker (nothing when Text is not given) or, with Rule="true", a rule across
// the cell (e.g. the line over a total); Bold="true" prints the whole row in bold.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Xml.Linq;
using C1.Printing;

namespace C1.C1Report
{
    public enum SectionTypeEnum { Detail, Header, Footer, PageHeader, PageFooter }

    public enum OrientationEnum { Auto, Portrait, Landscape }

    public enum FileFormatEnum { PDF }

    public enum PictureScaleEnum { Clip, Stretch, Scale }

    public class DataSource
    {
        /// <summary>The records: a DataTable, DataView, DataSet or a list of objects.</summary>
        public object Recordset { get; set; }

        /// <summary>A query (or table name) run on ConnectionString when there is no Recordset.</summary>
        public string RecordSource { get; set; }

        public string ConnectionString { get; set; }
    }

    public class Layout
    {
        public OrientationEnum Orientation { get; set; }
    }

    public class ReportInfo
    {
        public string Author { get; set; } = "";
        public string Title { get; set; } = "";
    }

    public class PrintSettings
    {
        readonly PrintDocument document;
        internal PrintSettings(PrintDocument document) { this.document = document; }
        public PrinterSettings PrinterSettings => document.PrinterSettings;
    }

    public class Field
    {
        public string Name { get; set; } = "";
        public string Text { get; set; } = "";
        public object Picture { get; set; }
        public PictureScaleEnum PictureScale { get; set; }
        internal string Value, Format, Caption;
        internal float? Left, Top, Width, Height;
        internal StringAlignment Align;
        internal bool Bold, Italic, Sum, IsPicture;
        internal string FontName;
        internal float FontSize;
    }

    public class FieldCollection : List<Field>
    {
        /// <summary>The field with that name (null when there is none).</summary>
        public Field this[string name] => this.FirstOrDefault(f => string.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase));
    }

    public class Section
    {
        public Section(SectionTypeEnum type) { Type = type; }
        public SectionTypeEnum Type { get; }
        public FieldCollection Fields { get; } = new FieldCollection();
        internal float Height;
        internal bool NewPage;
        internal readonly List<Mark> Marks = new List<Mark>();
    }

    /// <summary>A marker text the code puts in a column of a row, and how the layout prints that row.</summary>
    internal sealed class Mark
    {
        public string Value, Is, Text;
        public bool Bold, Rule;
    }

    public class SectionCollection
    {
        internal readonly Dictionary<SectionTypeEnum, Section> Items = new Dictionary<SectionTypeEnum, Section>();

        public Section this[SectionTypeEnum type]
        {
            get
            {
                if (!Items.TryGetValue(type, out Section s)) Items[type] = s = new Section(type);
                return s;
            }
        }
    }

    internal sealed class GroupDef
    {
        public string By, Text;
        public bool Footer;
    }

    public class C1Report : Component, ISupportInitialize, IPageSource
    {
        readonly PagesPrintDocument document;
        List<Page> pages;
        string definition;
        string title = "", fontName = "Arial";
        float fontSize = 9, margin = 0.5f;
        bool pageNumbers = true;
        readonly List<GroupDef> groups = new List<GroupDef>();

        public C1Report()
        {
            document = new PagesPrintDocument(() => { Render(); return pages; });
            PrintSettings = new PrintSettings(document);
        }

        public DataSource DataSource { get; private set; } = new DataSource();
        public Layout Layout { get; private set; } = new Layout();
        public SectionCollection Sections { get; private set; } = new SectionCollection();
        public ReportInfo ReportInfo { get; private set; } = new ReportInfo();
        public PrintSettings PrintSettings { get; }
        public string ReportName { get; private set; } = "";

        /// <summary>The fields of every section.</summary>
        public FieldCollection Fields
        {
            get
            {
                var all = new FieldCollection();
                foreach (Section s in Sections.Items.Values) all.AddRange(s.Fields);
                return all;
            }
        }

        /// <summary>The printable document: printing it renders the report with the current data.</summary>
        public PrintDocument Document => document;

        /// <summary>The layout of the report as XML (one Report element); setting it loads that report.</summary>
        public string ReportDefinition
        {
            get => definition;
            set
            {
                if (string.IsNullOrEmpty(value)) return;
                XElement report = XElement.Parse(value);
                if (report.Name.LocalName != "Report") report = report.Elements("Report").First();
                Apply(report);
            }
        }

        /// <summary>Loads the report called reportName from the layout file.</summary>
        public void Load(string fileName, string reportName)
        {
            if (!File.Exists(fileName)) throw new FileNotFoundException("Report layout file not found: " + fileName, fileName);
            Load(XDocument.Load(fileName), reportName, fileName);
        }

        /// <summary>Loads the report called reportName from the bytes of a layout file.</summary>
        public void Load(byte[] layout, string reportName)
        {
            using (var stream = new MemoryStream(layout)) Load(XDocument.Load(stream), reportName, "layout");
        }

        void Load(XDocument xml, string reportName, string where)
        {
            XElement root = xml.Root;
            IEnumerable<XElement> reports = root.Name.LocalName == "Report" ? new[] { root } : root.Elements("Report");
            XElement report = reports.FirstOrDefault(r => string.Equals((string)r.Attribute("Name"), reportName, StringComparison.OrdinalIgnoreCase));
            if (report == null) throw new ArgumentException("Report '" + reportName + "' not found in " + where);
            Apply(report);
        }

        void Apply(XElement report)
        {
            definition = report.ToString();
            ReportName = (string)report.Attribute("Name") ?? "";
            title = (string)report.Attribute("Title") ?? "";
            fontName = (string)report.Attribute("FontName") ?? "Arial";
            fontSize = Number(report, "FontSize") ?? 9;
            margin = Number(report, "Margins") ?? 0.5f;
            pageNumbers = !string.Equals((string)report.Attribute("PageNumbers"), "false", StringComparison.OrdinalIgnoreCase);
            DataSource = new DataSource();
            Layout = new Layout();
            if (Enum.TryParse((string)report.Attribute("Orientation") ?? "Auto", true, out OrientationEnum orientation)) Layout.Orientation = orientation;
            ReportInfo = new ReportInfo { Title = title };
            Sections = new SectionCollection();
            groups.Clear();
            foreach (XElement e in report.Elements())
            {
                if (e.Name.LocalName == "Group")
                {
                    groups.Add(new GroupDef { By = (string)e.Attribute("By"), Text = (string)e.Attribute("Text"), Footer = string.Equals((string)e.Attribute("Footer"), "true", StringComparison.OrdinalIgnoreCase) });
                    continue;
                }
                if (!Enum.TryParse(e.Name.LocalName, out SectionTypeEnum type)) continue;
                Section section = Sections[type];
                section.Height = (Number(e, "Height") ?? 0) * 72;
                section.NewPage = string.Equals((string)e.Attribute("NewPage"), "true", StringComparison.OrdinalIgnoreCase);
                foreach (XElement f in e.Elements("Field")) section.Fields.Add(ReadField(f));
                foreach (XElement m in e.Elements("Mark"))
                    section.Marks.Add(new Mark { Value = (string)m.Attribute("Value"), Is = (string)m.Attribute("Is"), Text = (string)m.Attribute("Text") ?? "", Bold = Flag(m, "Bold"), Rule = Flag(m, "Rule") });
            }
            pages = null;
        }

        static float? Number(XElement e, string name)
        {
            string s = (string)e.Attribute(name);
            return s == null ? (float?)null : float.Parse(s, CultureInfo.InvariantCulture);
        }

        static bool Flag(XElement e, string name) => string.Equals((string)e.Attribute(name), "true", StringComparison.OrdinalIgnoreCase);

        static Field ReadField(XElement e)
        {
            string align = ((string)e.Attribute("Align") ?? "Left").ToLowerInvariant();
            Enum.TryParse((string)e.Attribute("PictureScale") ?? "Clip", true, out PictureScaleEnum scale);
            return new Field
            {
                Name = (string)e.Attribute("Name") ?? "",
                Text = (string)e.Attribute("Text") ?? "",
                Value = (string)e.Attribute("Value"),
                Format = (string)e.Attribute("Format"),
                Caption = (string)e.Attribute("Caption"),
                Left = Number(e, "Left") * 72,
                Top = Number(e, "Top") * 72,
                Width = Number(e, "Width") * 72,
                Height = Number(e, "Height") * 72,
                Align = align == "right" ? StringAlignment.Far : align == "center" ? StringAlignment.Center : StringAlignment.Near,
                Bold = Flag(e, "Bold"),
                Italic = Flag(e, "Italic"),
                Sum = Flag(e, "Sum"),
                IsPicture = Flag(e, "Picture"),
                FontName = (string)e.Attribute("FontName"),
                FontSize = Number(e, "FontSize") ?? 0,
                PictureScale = scale
            };
        }

        /// <summary>Renders the report with the current data and fields.</summary>
        public void Render()
        {
            if (definition == null) throw new InvalidOperationException("No report is loaded.");
            pages = new ReportComposer(this).Compose();
            PagesChanged?.Invoke(this, EventArgs.Empty);
        }

        IList<Page> RenderedPages()
        {
            if (pages == null) Render();
            return pages;
        }

        public int GetPageCount() => RenderedPages().Count;

        /// <summary>A picture of a page (0-based) at 150 dots per inch.</summary>
        public Image GetPageImage(int index) => PageRenderer.ToBitmap(RenderedPages()[index], 150);

        public void RenderToFile(string fileName, FileFormatEnum format)
        {
            Render();
            PdfWriter.Save(pages, fileName, title);
        }

        public void Print() => document.Print();

        /// <summary>Prints with the given printer settings (null: the report's own), after the
        /// print dialog when showDialog is true.</summary>
        public void Print(PrinterSettings printerSettings, bool showDialog)
        {
            if (printerSettings != null) document.PrinterSettings = printerSettings;
            if (showDialog)
            {
                using (var dialog = new System.Windows.Forms.PrintDialog { Document = document, UseEXDialog = true, AllowSomePages = true })
                    if (dialog.ShowDialog() != System.Windows.Forms.DialogResult.OK) return;
            }
            document.Print();
        }

        /// <summary>Prints pages from..to (1-based) on the named printer.</summary>
        public void RenderToPrinter(string printerName, int fromPage, int toPage)
        {
            if (!string.IsNullOrEmpty(printerName)) document.PrinterSettings.PrinterName = printerName;
            document.PrinterSettings.PrintRange = PrintRange.SomePages;
            document.PrinterSettings.FromPage = fromPage;
            document.PrinterSettings.ToPage = toPage;
            document.Print();
        }

        IList<Page> IPageSource.GetPages() => RenderedPages();
        PrintDocument IPageSource.PrintDocument => document;
        void IPageSource.Refresh() => Render();
        public event EventHandler PagesChanged;
        event EventHandler IPageSource.PagesChanged { add => PagesChanged += value; remove => PagesChanged -= value; }

        public void BeginInit() { }
        public void EndInit() { }

        // ---- rendering ----

        internal string Title => title;
        internal string FontName => fontName;
        internal float FontSize => fontSize;
        internal float Margin => margin * 72;
        internal bool PageNumbers => pageNumbers;
        internal List<GroupDef> Groups => groups;
    }

    /// <summary>The records of a report: column names and a value getter for each record.</summary>
    internal sealed class Records
    {
        public readonly List<string> Columns = new List<string>();
        public readonly List<Func<string, object>> Rows = new List<Func<string, object>>();

        public static Records From(DataSource source)
        {
            object data = source.Recordset;
            if (data == null && !string.IsNullOrEmpty(source.RecordSource))
            {
                string sql = source.RecordSource.Trim();
                if (!sql.Contains(" ")) sql = "SELECT * FROM [" + sql.Trim('[', ']') + "]";
                data = C1.C1Preview.DataBinding.Data.Query(source.ConnectionString, sql, true);
            }
            var records = new Records();
            if (data is System.Data.DataSet set) data = set.Tables.Count > 0 ? set.Tables[0] : null;
            if (data is DataTable table) data = table.DefaultView;
            if (data is DataView view)
            {
                foreach (DataColumn c in view.Table.Columns) records.Columns.Add(c.ColumnName);
                foreach (DataRowView row in view) records.Rows.Add(name => row.Row.Table.Columns.Contains(name) ? row[name] : null);
                return records;
            }
            if (data is IEnumerable list && !(data is string))
            {
                PropertyDescriptorCollection props = null;
                foreach (object item in list)
                {
                    if (props == null)
                    {
                        props = TypeDescriptor.GetProperties(item);
                        foreach (PropertyDescriptor p in props) records.Columns.Add(p.Name);
                    }
                    object captured = item;
                    PropertyDescriptorCollection ps = props;
                    records.Rows.Add(name => ps.Find(name, true)?.GetValue(captured));
                }
            }
            return records;
        }
    }

    internal sealed class ReportComposer
    {
        readonly C1Report report;
        readonly List<Page> pages = new List<Page>();
        readonly List<TextOp> pageNumberOps = new List<TextOp>();
        readonly Font font, boldFont;
        Records records;
        SizeF paper;
        float left, right, top, bottom, y;
        Page page;
        List<Field> columns;
        float[] colX, colW;
        Func<string, object> pageRecord;
        List<Mark> rowMarks = new List<Mark>();

        public ReportComposer(C1Report report)
        {
            this.report = report;
            font = new Font(report.FontName, report.FontSize, FontStyle.Regular, GraphicsUnit.Point);
            boldFont = new Font(report.FontName, report.FontSize, FontStyle.Bold, GraphicsUnit.Point);
        }

        public List<Page> Compose()
        {
            records = Records.From(report.DataSource);
            Section detail = report.Sections[SectionTypeEnum.Detail];
            columns = detail.Fields.Where(f => f.Left == null).ToList();

            bool landscape = report.Layout.Orientation == OrientationEnum.Landscape;
            if (report.Layout.Orientation == OrientationEnum.Auto)
                landscape = columns.Sum(c => c.Width ?? 0) > Paper.Letter.Width - 2 * report.Margin + 0.5f;
            paper = Paper.Oriented(Paper.Letter, landscape);
            left = report.Margin;
            right = paper.Width - report.Margin;
            LayoutColumns();

            // Records in group order (a stable sort keeps their own order within a group).
            IEnumerable<Func<string, object>> ordered = records.Rows;
            foreach (GroupDef g in report.Groups)
            {
                GroupDef group = g;
                ordered = ordered is IOrderedEnumerable<Func<string, object>> o
                    ? o.ThenBy(r => r(group.By), ValueComparer.Instance)
                    : ordered.OrderBy(r => r(group.By), ValueComparer.Instance);
            }
            List<Func<string, object>> rows = ordered.ToList();

            pageRecord = rows.FirstOrDefault();
            NewPage();
            DrawSection(report.Sections[SectionTypeEnum.Header], pageRecord);

            var sums = new decimal[report.Groups.Count + 1, columns.Count];
            object[] current = new object[report.Groups.Count];
            for (int i = 0; i < rows.Count; i++)
            {
                Func<string, object> row = rows[i];
                int changed = report.Groups.Count;
                for (int g = 0; g < report.Groups.Count; g++)
                {
                    if (i == 0 || !Equals(Text(current[g]), Text(row(report.Groups[g].By)))) { changed = g; break; }
                }
                if (i > 0)
                    for (int g = report.Groups.Count - 1; g >= changed; g--) GroupFooter(g, sums);
                pageRecord = row;
                for (int g = changed; g < report.Groups.Count; g++)
                {
                    current[g] = row(report.Groups[g].By);
                    GroupHeader(report.Groups[g], row);
                }
                if (detail.NewPage && i > 0) NewPage();
                DrawDetail(detail, row);
                for (int c = 0; c < columns.Count; c++)
                {
                    if (!columns[c].Sum) continue;
                    decimal v = ToDecimal(ValueOf(columns[c], row));
                    for (int g = 0; g <= report.Groups.Count; g++) sums[g, c] += v;
                }
            }
            if (rows.Count > 0)
                for (int g = report.Groups.Count - 1; g >= 0; g--) GroupFooter(g, sums);
            if (columns.Any(c => c.Sum)) TotalsRow("Total", sums, report.Groups.Count);
            DrawSection(report.Sections[SectionTypeEnum.Footer], rows.LastOrDefault());

            foreach (TextOp op in pageNumberOps) op.Text = string.Format(op.Text, pages.Count);
            return pages;
        }

        void LayoutColumns()
        {
            float width = right - left;
            float fixedWidth = columns.Sum(c => c.Width ?? 0);
            int free = columns.Count(c => c.Width == null);
            float share = free > 0 ? Math.Max(36, (width - fixedWidth) / free) : 0;
            colX = new float[columns.Count];
            colW = new float[columns.Count];
            float x = left;
            for (int i = 0; i < columns.Count; i++)
            {
                colX[i] = x;
                colW[i] = columns[i].Width ?? share;
                x += colW[i];
            }
        }

        void NewPage()
        {
            page = new Page(paper);
            pages.Add(page);
            top = report.Margin;
            bottom = paper.Height - report.Margin;
            y = top;
            if (!string.IsNullOrEmpty(report.Title))
            {
                var titleFont = new Font(report.FontName, report.FontSize + 5, FontStyle.Bold, GraphicsUnit.Point);
                float h = Measure.LineHeight(titleFont);
                AddText(report.Title, titleFont, new RectangleF(left, y, right - left, h), StringAlignment.Center);
                y += h + 4;
            }
            Section header = report.Sections[SectionTypeEnum.PageHeader];
            if (header.Fields.Count > 0) DrawSection(header, pageRecord);
            Section footer = report.Sections[SectionTypeEnum.PageFooter];
            float lineHeight = Measure.LineHeight(font);
            if (report.PageNumbers)
            {
                var op = new TextOp { Text = "Page " + pages.Count + " of {0}", Font = font, Color = Color.Black, Rect = new RectangleF(left, bottom - lineHeight, right - left, lineHeight), Format = Format(StringAlignment.Far) };
                page.Ops.Add(op);
                pageNumberOps.Add(op);
                bottom -= lineHeight + 2;
            }
            if (footer.Fields.Count > 0)
            {
                float h = SectionHeight(footer, null);
                float keep = y;
                y = bottom - h;
                DrawFields(footer, null, h);
                y = keep;
                bottom -= h;
            }
            if (columns.Any(c => !string.IsNullOrEmpty(c.Caption)))
            {
                float h = Measure.LineHeight(boldFont) + 2;
                for (int i = 0; i < columns.Count; i++)
                    AddText(columns[i].Caption ?? "", boldFont, new RectangleF(colX[i] + 1, y + 1, colW[i] - 2, h), columns[i].Align);
                y += h;
                page.Ops.Add(new LineOp { Color = Color.Black, Width = 0.75f, P1 = new PointF(left, y), P2 = new PointF(right, y) });
                y += 2;
                top = y;
            }
        }

        void Space(float h)
        {
            if (y + h > bottom && y > top) NewPage();
        }

        static StringFormat Format(StringAlignment align) => new StringFormat(StringFormat.GenericDefault) { Alignment = align, LineAlignment = StringAlignment.Near, FormatFlags = StringFormatFlags.NoClip };

        void AddText(string text, Font f, RectangleF rect, StringAlignment align)
        {
            if (!string.IsNullOrEmpty(text)) page.Ops.Add(new TextOp { Text = text, Font = f, Color = Color.Black, Rect = rect, Format = Format(align) });
        }

        Font FontOf(Field f)
        {
            if (f.FontName == null && f.FontSize <= 0 && !f.Bold && !f.Italic) return font;
            FontStyle style = (f.Bold ? FontStyle.Bold : 0) | (f.Italic ? FontStyle.Italic : 0);
            return new Font(f.FontName ?? report.FontName, f.FontSize > 0 ? f.FontSize : report.FontSize, style, GraphicsUnit.Point);
        }

        static string Text(object value) => value == null || value is DBNull ? "" : Convert.ToString(value, CultureInfo.CurrentCulture);

        static decimal ToDecimal(object value)
        {
            if (value == null || value is DBNull) return 0;
            try { return Convert.ToDecimal(value, CultureInfo.CurrentCulture); } catch (Exception) { return 0; }
        }

        string ColumnOf(Field f) => f.Value ?? (string.IsNullOrEmpty(f.Text) && records.Columns.Contains(f.Name, StringComparer.OrdinalIgnoreCase) ? f.Name : null);

        object ValueOf(Field f, Func<string, object> row)
        {
            if (row == null) return null;
            string column = ColumnOf(f);
            return column == null ? null : row(column);
        }

        /// <summary>The mark of the row being drawn whose marker sits in this field's column.</summary>
        Mark MarkOf(Field f) => rowMarks.FirstOrDefault(m => string.Equals(m.Value, ColumnOf(f), StringComparison.OrdinalIgnoreCase));

        string CellText(Field f, Func<string, object> row) => MarkOf(f)?.Text ?? Display(f, row);

        Font RowFont(Font ff) => rowMarks.Any(m => m.Bold) && !ff.Bold ? new Font(ff, ff.Style | FontStyle.Bold) : ff;

        string Display(Field f, Func<string, object> row)
        {
            object v = ValueOf(f, row);
            if (v == null) return f.Text;
            if (v is DBNull) return "";
            if (!string.IsNullOrEmpty(f.Format) && v is IFormattable formattable) return formattable.ToString(f.Format, CultureInfo.CurrentCulture);
            return Text(v);
        }

        Image PictureOf(Field f, Func<string, object> row)
        {
            object p = f.Picture ?? ValueOf(f, row) ?? (string.IsNullOrEmpty(f.Text) ? null : f.Text);
            switch (p)
            {
                case Image image: return image;
                case byte[] bytes when bytes.Length > 0:
                    try { return Image.FromStream(new MemoryStream(bytes)); } catch (ArgumentException) { return null; }
                case string file when File.Exists(file): return Image.FromFile(file);
                default: return null;
            }
        }

        float SectionHeight(Section s, Func<string, object> row)
        {
            float h = s.Height;
            foreach (Field f in s.Fields)
                h = Math.Max(h, (f.Top ?? 0) + (f.Height ?? Measure.LineHeight(FontOf(f))));
            return h;
        }

        void DrawSection(Section s, Func<string, object> row)
        {
            if (s.Fields.Count == 0 && s.Height <= 0) return;
            float h = SectionHeight(s, row);
            Space(h);
            DrawFields(s, row, h);
            y += h;
        }

        /// <summary>Fields placed by Left/Top within a band of height h starting at y.</summary>
        void DrawFields(Section s, Func<string, object> row, float h)
        {
            foreach (Field f in s.Fields)
            {
                if (f.Left == null && s.Type == SectionTypeEnum.Detail) continue;
                Font ff = FontOf(f);
                var rect = new RectangleF(left + (f.Left ?? 0), y + (f.Top ?? 0), f.Width ?? (right - left - (f.Left ?? 0)), f.Height ?? Measure.LineHeight(ff));
                DrawField(f, row, rect, ff);
            }
        }

        void DrawField(Field f, Func<string, object> row, RectangleF rect, Font ff)
        {
            if (f.IsPicture)
            {
                Image image = PictureOf(f, row);
                if (image == null) return;
                page.Ops.Add(new ImageOp
                {
                    Image = PageImage.From(image),
                    Rect = rect,
                    Align = f.PictureScale == PictureScaleEnum.Clip ? ContentAlignment.TopLeft : ContentAlignment.MiddleCenter,
                    Fit = f.PictureScale == PictureScaleEnum.Stretch ? ImageFit.Stretch : f.PictureScale == PictureScaleEnum.Scale ? ImageFit.Scale : ImageFit.Clip
                });
                return;
            }
            if (MarkOf(f)?.Rule == true)
                page.Ops.Add(new LineOp { Color = Color.Black, Width = 0.5f, P1 = new PointF(rect.Left + 2, rect.Top + rect.Height / 2), P2 = new PointF(rect.Right - 2, rect.Top + rect.Height / 2) });
            AddText(CellText(f, row), RowFont(ff), rect, f.Align);
        }

        void DrawDetail(Section detail, Func<string, object> row)
        {
            List<Mark> marks = detail.Marks.Where(m => m.Value != null && !string.IsNullOrEmpty(m.Is) && Text(row(m.Value)) == m.Is).ToList();
            rowMarks = marks;
            // The height of the row of columns: the tallest wrapped value.
            float rowHeight = 0;
            var texts = new string[columns.Count];
            for (int i = 0; i < columns.Count; i++)
            {
                Field f = columns[i];
                if (f.IsPicture) { rowHeight = Math.Max(rowHeight, f.Height ?? 0); continue; }
                texts[i] = CellText(f, row);
                Font ff = RowFont(FontOf(f));
                float h = string.IsNullOrEmpty(texts[i]) ? Measure.LineHeight(ff)
                    : Measure.Height(texts[i], ff, colW[i] - 4, Format(f.Align));
                rowHeight = Math.Max(rowHeight, h + 2);
            }
            float placed = detail.Fields.Any(f => f.Left != null) ? SectionHeight(new Section(SectionTypeEnum.Detail) { Height = detail.Height }.With(detail.Fields.Where(f => f.Left != null)), row) : 0;
            float height = Math.Max(Math.Max(rowHeight, placed), detail.Height);
            rowMarks = new List<Mark>();
            Space(height);
            rowMarks = marks;
            for (int i = 0; i < columns.Count; i++)
                DrawField(columns[i], row, new RectangleF(colX[i] + 1, y + 1, Math.Max(1, colW[i] - 2), height - 1), FontOf(columns[i]));
            DrawFields(detail, row, height);
            y += height;
            rowMarks = new List<Mark>();
        }

        void GroupHeader(GroupDef g, Func<string, object> row)
        {
            string text = g.Text == null ? g.By + ": " + Text(row(g.By))
                : Regex.Replace(g.Text, @"\{([^}]+)\}", m => Text(row(m.Groups[1].Value)));
            float h = Measure.LineHeight(boldFont) + 4;
            Space(h + Measure.LineHeight(font));
            AddText(text, boldFont, new RectangleF(left, y + 2, right - left, h), StringAlignment.Near);
            y += h;
        }

        void GroupFooter(int g, decimal[,] sums)
        {
            if (report.Groups[g].Footer && columns.Any(c => c.Sum)) TotalsRow("Total", sums, g);
            for (int c = 0; c < columns.Count; c++) sums[g, c] = 0;
        }

        void TotalsRow(string caption, decimal[,] sums, int level)
        {
            float h = Measure.LineHeight(boldFont) + 4;
            Space(h);
            page.Ops.Add(new LineOp { Color = Color.Black, Width = 0.5f, P1 = new PointF(left, y + 1), P2 = new PointF(right, y + 1) });
            bool captioned = false;
            for (int i = 0; i < columns.Count; i++)
            {
                var rect = new RectangleF(colX[i] + 1, y + 2, Math.Max(1, colW[i] - 2), h);
                if (columns[i].Sum)
                {
                    decimal v = sums[level, i];
                    AddText(string.IsNullOrEmpty(columns[i].Format) ? Text(v) : v.ToString(columns[i].Format, CultureInfo.CurrentCulture), boldFont, rect, columns[i].Align);
                }
                else if (!captioned)
                {
                    AddText(caption, boldFont, rect, StringAlignment.Near);
                    captioned = true;
                }
            }
            y += h;
        }
    }

    internal static class SectionExtensions
    {
        public static Section With(this Section s, IEnumerable<Field> fields)
        {
            s.Fields.AddRange(fields);
            return s;
        }
    }

    /// <summary>Orders values of one column: numbers and dates by value, anything else as text.</summary>
    internal sealed class ValueComparer : IComparer<object>
    {
        public static readonly ValueComparer Instance = new ValueComparer();

        public int Compare(object a, object b)
        {
            if (a is DBNull) a = null;
            if (b is DBNull) b = null;
            if (a == null || b == null) return a == null ? (b == null ? 0 : -1) : 1;
            if (a.GetType() == b.GetType() && a is IComparable c) return c.CompareTo(b);
            return string.Compare(Convert.ToString(a, CultureInfo.CurrentCulture), Convert.ToString(b, CultureInfo.CurrentCulture), StringComparison.CurrentCulture);
        }
    }
}
