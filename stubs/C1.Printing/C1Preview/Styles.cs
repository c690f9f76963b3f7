// Stand-in for ComponentOne's C1.C1Preview styles and units (not available here): styles that
// inherit from their parent style (Parents) and from the object that holds them, and lengths
// with a unit (a bare number or text is inches).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;

namespace C1.C1Preview
{
    public enum AlignHorzEnum { Left, Center, Right, Justify, Near = Left, Far = Right }

    public enum UnitTypeEnum { Inch, Cm, Mm, Point }

    public enum SplitBehaviorEnum { Auto, Never, SplitIfNeeded }

    public struct Unit
    {
        public Unit(double value, UnitTypeEnum units) { Value = value; Units = units; }

        public double Value { get; }
        public UnitTypeEnum Units { get; }

        internal float Points
        {
            get
            {
                switch (Units)
                {
                    case UnitTypeEnum.Cm: return (float)(Value * 72 / 2.54);
                    case UnitTypeEnum.Mm: return (float)(Value * 72 / 25.4);
                    case UnitTypeEnum.Point: return (float)Value;
                    default: return (float)(Value * 72);
                }
            }
        }

        /// <summary>"0.25" (inches), "2cm", "5mm", "10pt", "1in".</summary>
        public static implicit operator Unit(string text)
        {
            string s = (text ?? "0").Trim().ToLowerInvariant();
            UnitTypeEnum unit = UnitTypeEnum.Inch;
            foreach (var suffix in new[] { ("cm", UnitTypeEnum.Cm), ("mm", UnitTypeEnum.Mm), ("pt", UnitTypeEnum.Point), ("in", UnitTypeEnum.Inch) })
            {
                if (s.EndsWith(suffix.Item1)) { unit = suffix.Item2; s = s.Substring(0, s.Length - suffix.Item1.Length).Trim(); break; }
            }
            return new Unit(s.Length == 0 ? 0 : double.Parse(s, CultureInfo.InvariantCulture), unit);
        }

        public static implicit operator Unit(double inches) => new Unit(inches, UnitTypeEnum.Inch);

        public override string ToString() => Value.ToString(CultureInfo.InvariantCulture) + Units.ToString().ToLowerInvariant();
    }

    public class Spacing
    {
        public Unit Top { get; set; }
        public Unit Bottom { get; set; }
        public Unit Left { get; set; }
        public Unit Right { get; set; }
    }

    public class StyleCollection
    {
        readonly Style owner;
        internal StyleCollection(Style owner) { this.owner = owner; }

        /// <summary>A new style that inherits from the owner.</summary>
        public Style Add()
        {
            return new Style { Parents = owner };
        }
    }

    /// <summary>A style: each value it does not set comes from Parents, then from the object
    /// around it.</summary>
    public class Style
    {
        Font font;
        bool? bold, italic;
        AlignHorzEnum? align;
        Color? back;

        public Style() { Children = new StyleCollection(this); }

        public Style Parents { get; set; }
        public StyleCollection Children { get; }
        public Spacing Spacing { get; } = new Spacing();

        public Font Font { get => font ?? Parents?.Font; set => font = value; }
        public bool FontBold { get => bold ?? Parents?.FontBold ?? false; set => bold = value; }
        public bool FontItalic { get => italic ?? Parents?.FontItalic ?? false; set => italic = value; }
        public AlignHorzEnum TextAlignHorz { get => align ?? Parents?.TextAlignHorz ?? AlignHorzEnum.Left; set => align = value; }
        public Color BackColor { get => back ?? Parents?.BackColor ?? Color.Empty; set => back = value; }

        // The values set on this style or its parents, for the resolver.
        internal Font OwnFont => font ?? Parents?.OwnFont;
        internal bool? OwnBold => bold ?? Parents?.OwnBold;
        internal bool? OwnItalic => italic ?? Parents?.OwnItalic;
        internal AlignHorzEnum? OwnAlign => align ?? Parents?.OwnAlign;
        internal Color? OwnBack => back ?? Parents?.OwnBack;
    }

    /// <summary>The values that apply where several styles meet (the first that sets a value wins).</summary>
    internal sealed class ResolvedStyle
    {
        public Font Font;
        public AlignHorzEnum Align;
        public Color Back;

        static readonly Dictionary<(string, float, FontStyle), Font> fonts = new Dictionary<(string, float, FontStyle), Font>();

        public static ResolvedStyle From(params Style[] chain)
        {
            Font font = null; bool? bold = null, italic = null; AlignHorzEnum? align = null; Color? back = null;
            foreach (Style s in chain)
            {
                if (s == null) continue;
                font = font ?? s.OwnFont;
                bold = bold ?? s.OwnBold;
                italic = italic ?? s.OwnItalic;
                align = align ?? s.OwnAlign;
                back = back ?? s.OwnBack;
            }
            font = font ?? SystemFonts.DefaultFont;
            FontStyle fs = font.Style;
            if (bold.HasValue) fs = bold.Value ? fs | FontStyle.Bold : fs & ~FontStyle.Bold;
            if (italic.HasValue) fs = italic.Value ? fs | FontStyle.Italic : fs & ~FontStyle.Italic;
            if (fs != font.Style)
            {
                var key = (font.OriginalFontName ?? font.Name, font.SizeInPoints, fs);
                lock (fonts)
                {
                    if (!fonts.TryGetValue(key, out Font f)) fonts[key] = f = new Font(key.Item1, key.Item2, fs, GraphicsUnit.Point);
                    font = f;
                }
            }
            return new ResolvedStyle { Font = font, Align = align ?? AlignHorzEnum.Left, Back = back ?? Color.Empty };
        }
    }
}
