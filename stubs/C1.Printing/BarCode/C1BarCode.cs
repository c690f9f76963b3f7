// Stand-in for ComponentOne's C1.Win.C1BarCode.C1BarCode (not available here): a control that
// draws its Text as a Code 39 bar code (full-ASCII form for lower case and punctuation, by the
// published symbology: nine elements a character, three of them wide, between '*' start and stop
// characters) with the text under the bars, and hands that picture out as Image.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Text;
using System.Windows.Forms;

namespace C1.Win.C1BarCode
{
    public enum CodeTypeEnum { Code39 = 3 }

    public class C1BarCode : Control, ISupportInitialize
    {
        CodeTypeEnum codeType = CodeTypeEnum.Code39;
        int barHeight = 40, barNarrow = 1, barWide = 3;
        Image image;

        public C1BarCode()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint, true);
            BackColor = Color.White;
        }

        /// <summary>
        /// CodeTypeEnum has only Code39 in this stub, and Draw never reads CodeType, so every image
        /// is drawn as Code 39. In the library, CodeType chooses among several symbologies.
        /// </summary>
        public CodeTypeEnum CodeType { get => codeType; set { codeType = value; Changed(); } }
        public int BarHeight { get => barHeight; set { barHeight = value; Changed(); } }
        public int BarNarrow { get => barNarrow; set { barNarrow = Math.Max(1, value); Changed(); } }
        public int BarWide { get => barWide; set { barWide = Math.Max(1, value); Changed(); } }

        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); Changed(); }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); Changed(); }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); Changed(); }

        void Changed()
        {
            image = null;
            Invalidate();
        }

        /// <summary>The bars of Text (and the text under them), the size of the control.</summary>
        public Image Image => image ?? (image = Draw());

        // Code 39: for each character, the widths of bar, space, bar, ... (9 elements), 1 = wide.
        static readonly Dictionary<char, string> Patterns = new Dictionary<char, string>
        {
            ['0'] = "000110100", ['1'] = "100100001", ['2'] = "001100001", ['3'] = "101100000",
            ['4'] = "000110001", ['5'] = "100110000", ['6'] = "001110000", ['7'] = "000100101",
            ['8'] = "100100100", ['9'] = "001100100", ['A'] = "100001001", ['B'] = "001001001",
            ['C'] = "101001000", ['D'] = "000011001", ['E'] = "100011000", ['F'] = "001011000",
            ['G'] = "000001101", ['H'] = "100001100", ['I'] = "001001100", ['J'] = "000011100",
            ['K'] = "100000011", ['L'] = "001000011", ['M'] = "101000010", ['N'] = "000010011",
            ['O'] = "100010010", ['P'] = "001010010", ['Q'] = "000000111", ['R'] = "100000110",
            ['S'] = "001000110", ['T'] = "000010110", ['U'] = "110000001", ['V'] = "011000001",
            ['W'] = "111000000", ['X'] = "010010001", ['Y'] = "110010000", ['Z'] = "011010000",
            ['-'] = "010000101", ['.'] = "110000100", [' '] = "011000100", ['$'] = "010101000",
            ['/'] = "010100010", ['+'] = "010001010", ['%'] = "000101010", ['*'] = "010010100",
        };

        /// <summary>The full-ASCII form: characters outside the basic set as two basic characters.</summary>
        static string FullAscii(string text)
        {
            const string slash = "!\"#$%&'()*+,";   // /A.. /L
            const string percentLow = ";<=>?";     // %F.. %J
            const string percentMid = "[\\]^_";    // %K.. %O
            const string percentHigh = "{|}~";     // %P.. %S
            var sb = new StringBuilder();
            foreach (char c in text)
            {
                if ((c >= '0' && c <= '9') || (c >= 'A' && c <= 'Z') || c == '-' || c == '.' || c == ' ') sb.Append(c);
                else if (c >= 'a' && c <= 'z') sb.Append('+').Append(char.ToUpperInvariant(c));
                else if (slash.IndexOf(c) >= 0) sb.Append('/').Append((char)('A' + slash.IndexOf(c)));
                else if (c == '/') sb.Append("/O");
                else if (c == ':') sb.Append("/Z");
                else if (percentLow.IndexOf(c) >= 0) sb.Append('%').Append((char)('F' + percentLow.IndexOf(c)));
                else if (c == '@') sb.Append("%V");
                else if (percentMid.IndexOf(c) >= 0) sb.Append('%').Append((char)('K' + percentMid.IndexOf(c)));
                else if (c == '`') sb.Append("%W");
                else if (percentHigh.IndexOf(c) >= 0) sb.Append('%').Append((char)('P' + percentHigh.IndexOf(c)));
            }
            return sb.ToString();
        }

        Image Draw()
        {
            string symbols = "*" + FullAscii(Text ?? "") + "*";
            var widths = new List<int>();
            foreach (char c in symbols)
            {
                foreach (char w in Patterns[c]) widths.Add(w == '1' ? barWide : barNarrow);
                widths.Add(barNarrow);   // the gap between characters
            }
            int quiet = 10 * barNarrow, total = quiet * 2;
            foreach (int w in widths) total += w;
            int width = Math.Max(Width, total), textHeight = Font.Height;
            int height = Math.Max(Height, barHeight + textHeight);
            var bmp = new Bitmap(Math.Max(1, width), Math.Max(1, height));
            using (Graphics g = Graphics.FromImage(bmp))
            {
                g.Clear(Color.White);
                int x = (width - total) / 2 + quiet;
                for (int i = 0; i < widths.Count; i++)
                {
                    if (i % 10 % 2 == 0 && i % 10 != 9) g.FillRectangle(Brushes.Black, x, 0, widths[i], barHeight);
                    x += widths[i];
                }
                using (var format = new StringFormat { Alignment = StringAlignment.Center })
                    g.DrawString(Text ?? "", Font, Brushes.Black, new RectangleF(0, barHeight, width, height - barHeight), format);
            }
            return bmp;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            e.Graphics.DrawImage(Image, 0, 0);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
