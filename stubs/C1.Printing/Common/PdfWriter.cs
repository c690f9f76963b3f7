// Stand-in helper, no outside product: writes pages of the page model to a PDF file through
// PDFsharp (text in the system's TrueType fonts, found through fontconfig, embedded as subsets;
// images as JPEG or PNG, each stored once however often it is drawn).
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;

namespace C1.Printing
{
    internal static class PdfWriter
    {
        static readonly object gate = new object();
        static bool resolverSet;

        static void EnsureFonts()
        {
            lock (gate)
            {
                if (resolverSet) return;
                resolverSet = true;
                if (GlobalFontSettings.FontResolver == null) GlobalFontSettings.FontResolver = new SystemFontResolver();
            }
        }

        public static void Save(IList<Page> pages, Stream stream, string title = null)
        {
            EnsureFonts();
            var document = new PdfDocument();
            if (!string.IsNullOrEmpty(title)) document.Info.Title = title;
            var images = new Dictionary<PageImage, XImage>();
            var fonts = new Dictionary<Font, XFont>();
            foreach (Page page in pages)
            {
                PdfPage pdfPage = document.AddPage();
                pdfPage.Width = XUnit.FromPoint(page.Size.Width);
                pdfPage.Height = XUnit.FromPoint(page.Size.Height);
                using (XGraphics g = XGraphics.FromPdfPage(pdfPage))
                {
                    foreach (PageOp op in page.Ops) Draw(g, op, images, fonts);
                }
            }
            if (document.PageCount == 0) document.AddPage();
            document.Save(stream, false);
        }

        public static void Save(IList<Page> pages, string path, string title = null)
        {
            using (var stream = new FileStream(path, FileMode.Create, FileAccess.Write, FileShare.None))
                Save(pages, stream, title);
        }

        static void Draw(XGraphics g, PageOp op, Dictionary<PageImage, XImage> images, Dictionary<Font, XFont> fonts)
        {
            switch (op)
            {
                case TextOp t:
                    if (!string.IsNullOrEmpty(t.Text)) DrawText(g, t, fonts);
                    break;
                case ImageOp i:
                    if (!images.TryGetValue(i.Image, out XImage x))
                    {
                        x = XImage.FromStream(new MemoryStream(i.Image.Bytes));
                        images[i.Image] = x;
                    }
                    RectangleF dest = i.Image.Place(i.Rect, i.Fit, i.Align);
                    if (i.Fit == ImageFit.Clip)
                    {
                        XGraphicsState state = g.Save();
                        g.IntersectClip(new XRect(i.Rect.X, i.Rect.Y, i.Rect.Width, i.Rect.Height));
                        g.DrawImage(x, dest.X, dest.Y, dest.Width, dest.Height);
                        g.Restore(state);
                    }
                    else g.DrawImage(x, dest.X, dest.Y, dest.Width, dest.Height);
                    break;
                case LineOp l:
                    g.DrawLine(new XPen(XColor.FromArgb(l.Color.ToArgb()), l.Width), l.P1.X, l.P1.Y, l.P2.X, l.P2.Y);
                    break;
                case BoxOp b:
                    var r = new XRect(b.Rect.X, b.Rect.Y, b.Rect.Width, b.Rect.Height);
                    if (!b.Fill.IsEmpty) g.DrawRectangle(new XSolidBrush(XColor.FromArgb(b.Fill.ToArgb())), r);
                    if (!b.Stroke.IsEmpty) g.DrawRectangle(new XPen(XColor.FromArgb(b.Stroke.ToArgb()), b.Width), r);
                    break;
            }
        }

        static XFont ToXFont(Font font, Dictionary<Font, XFont> fonts)
        {
            if (fonts.TryGetValue(font, out XFont x)) return x;
            XFontStyleEx style = XFontStyleEx.Regular;
            if (font.Bold) style |= XFontStyleEx.Bold;
            if (font.Italic) style |= XFontStyleEx.Italic;
            if (font.Underline) style |= XFontStyleEx.Underline;
            if (font.Strikeout) style |= XFontStyleEx.Strikeout;
            string family = string.IsNullOrEmpty(font.OriginalFontName) ? font.Name : font.OriginalFontName;
            x = new XFont(family, font.SizeInPoints, style);
            fonts[font] = x;
            return x;
        }

        /// <summary>Text in a rectangle as System.Drawing lays it out: lines broken at the
        /// rectangle's width (unless the format says NoWrap), aligned by the format's Alignment
        /// and LineAlignment.</summary>
        static void DrawText(XGraphics g, TextOp t, Dictionary<Font, XFont> fonts)
        {
            XFont font = ToXFont(t.Font, fonts);
            StringFormat f = t.Format ?? StringFormat.GenericDefault;
            var brush = new XSolidBrush(XColor.FromArgb(t.Color.ToArgb()));
            RectangleF rect = t.Rect;
            bool hasBox = rect.Width > 0 && rect.Height > 0;
            // Of the format, only NoWrap, Alignment and LineAlignment are read here. Trimming,
            // LineLimit, DirectionRightToLeft and the other flags that System.Drawing honours have
            // no effect.
            bool wrap = hasBox && (f.FormatFlags & StringFormatFlags.NoWrap) == 0;
            List<string> lines = TextLines.Break(t.Text.Replace("\t", "    "), rect.Width, s => g.MeasureString(s, font).Width, wrap);
            double lineHeight = font.GetHeight();
            double total = lineHeight * lines.Count;
            double y = rect.Y;
            if (hasBox)
            {
                if (f.LineAlignment == StringAlignment.Center) y += (rect.Height - total) / 2;
                else if (f.LineAlignment == StringAlignment.Far) y += rect.Height - total;
            }
            foreach (string line in lines)
            {
                double x = rect.X;
                if (hasBox && f.Alignment != StringAlignment.Near)
                {
                    double w = g.MeasureString(line, font).Width;
                    x += f.Alignment == StringAlignment.Center ? (rect.Width - w) / 2 : rect.Width - w;
                }
                // Each line is drawn where it falls, with no clip to the rectangle, so text wider
                // or taller than the rectangle shows in full. System.Drawing's DrawString instead
                // clips to the layout rectangle unless the format has NoClip.
                if (line.Length > 0) g.DrawString(line, font, brush, x, y, XStringFormats.TopLeft);
                y += lineHeight;
            }
        }
    }

    /// <summary>Breaks text into lines that fit a width.</summary>
    internal static class TextLines
    {
        public static List<string> Break(string text, double width, Func<string, double> measure, bool wrap)
        {
            var lines = new List<string>();
            string[] paragraphs = text.Replace("\r\n", "\n").Replace('\r', '\n').Split('\n');
            int count = paragraphs.Length;
            if (count > 1 && paragraphs[count - 1].Length == 0) count--;
            for (int p = 0; p < count; p++)
            {
                string paragraph = paragraphs[p];
                if (!wrap || width <= 0 || measure(paragraph) <= width) { lines.Add(paragraph); continue; }
                string current = "";
                foreach (string word in Words(paragraph))
                {
                    string candidate = current + word;
                    if (current.Length == 0 || measure(candidate.TrimEnd()) <= width) { current = candidate; continue; }
                    lines.Add(current.TrimEnd());
                    current = word.TrimStart();
                    while (current.Length > 1 && measure(current.TrimEnd()) > width)
                    {
                        int n = current.Length - 1;
                        while (n > 1 && measure(current.Substring(0, n)) > width) n--;
                        lines.Add(current.Substring(0, n));
                        current = current.Substring(n);
                    }
                }
                lines.Add(current.TrimEnd());
            }
            return lines;
        }

        /// <summary>Words with the spaces that follow them.</summary>
        static IEnumerable<string> Words(string s)
        {
            int start = 0;
            for (int i = 0; i < s.Length; i++)
            {
                if (s[i] == ' ' && (i + 1 == s.Length || s[i + 1] != ' '))
                {
                    yield return s.Substring(start, i + 1 - start);
                    start = i + 1;
                }
            }
            if (start < s.Length) yield return s.Substring(start);
        }
    }

    /// <summary>Finds the TrueType file of a font family: through fontconfig (fc-match) where it
    /// is installed, else the fonts folder of the system.</summary>
    internal sealed class SystemFontResolver : IFontResolver
    {
        readonly Dictionary<string, string> files = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        readonly Dictionary<string, byte[]> data = new Dictionary<string, byte[]>();

        static readonly string[] Monospaced = { "consolas", "courier", "courier new", "lucida console", "ocr a extended", "ocr-a", "monospace" };
        static readonly string[] Serif = { "times", "times new roman", "georgia", "garamond", "book antiqua", "serif" };

        public FontResolverInfo ResolveTypeface(string familyName, bool bold, bool italic)
        {
            string file = Find(familyName, bold, italic);
            string lower = Path.GetFileNameWithoutExtension(file).ToLowerInvariant();
            bool fileBold = lower.Contains("bold") || lower.EndsWith("bd") || lower.EndsWith("bi") || lower.EndsWith("z");
            bool fileItalic = lower.Contains("italic") || lower.Contains("oblique") || lower.EndsWith("i");
            return new FontResolverInfo(file, bold && !fileBold, italic && !fileItalic);
        }

        public byte[] GetFont(string faceName)
        {
            lock (data)
            {
                if (!data.TryGetValue(faceName, out byte[] bytes)) data[faceName] = bytes = File.ReadAllBytes(faceName);
                return bytes;
            }
        }

        string Find(string family, bool bold, bool italic)
        {
            string key = family + "|" + bold + "|" + italic;
            lock (files)
            {
                if (files.TryGetValue(key, out string known)) return known;
                string name = family.Trim().ToLowerInvariant();
                string generic = Array.IndexOf(Monospaced, name) >= 0 ? "monospace" : Array.IndexOf(Serif, name) >= 0 ? "serif" : null;
                string file = FromFontconfig(family, bold, italic)
                    ?? (generic != null ? FromFontconfig(generic, bold, italic) : null)
                    ?? FromFontconfig("sans", bold, italic)
                    ?? FromFolders(family, bold, italic, generic);
                if (file == null) throw new FileNotFoundException("No TrueType font file for " + family);
                files[key] = file;
                return file;
            }
        }

        static string FromFontconfig(string family, bool bold, bool italic)
        {
            try
            {
                string pattern = family + (bold ? ":weight=bold" : "") + (italic ? ":slant=italic" : "");
                var psi = new ProcessStartInfo("fc-match", "-s -f \"%{file}\\n\" \"" + pattern.Replace("\"", "") + "\"")
                {
                    RedirectStandardOutput = true,
                    RedirectStandardError = true,
                    UseShellExecute = false,
                    CreateNoWindow = true
                };
                using (Process p = Process.Start(psi))
                {
                    string output = p.StandardOutput.ReadToEnd();
                    p.WaitForExit();
                    foreach (string line in output.Split('\n'))
                    {
                        string f = line.Trim();
                        if (f.EndsWith(".ttf", StringComparison.OrdinalIgnoreCase) && File.Exists(f)) return f;
                    }
                }
            }
            catch (Exception) { }
            return null;
        }

        static string FromFolders(string family, bool bold, bool italic, string generic)
        {
            var folders = new List<string> { Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "/usr/share/fonts", "/usr/local/share/fonts" };
            string wanted = family.Replace(" ", "").ToLowerInvariant();
            string fallback = generic == "monospace" ? "dejavusansmono" : generic == "serif" ? "dejavuserif" : "dejavusans";
            string suffix = bold && italic ? "-boldoblique" : bold ? "-bold" : italic ? "-oblique" : "";
            string any = null, near = null;
            foreach (string folder in folders)
            {
                if (string.IsNullOrEmpty(folder) || !Directory.Exists(folder)) continue;
                foreach (string f in Directory.GetFiles(folder, "*.ttf", SearchOption.AllDirectories))
                {
                    string n = Path.GetFileNameWithoutExtension(f).ToLowerInvariant();
                    if (n == wanted) return f;
                    if (n == fallback + suffix) near = f;
                    if (any == null) any = f;
                }
            }
            return near ?? any;
        }
    }
}
