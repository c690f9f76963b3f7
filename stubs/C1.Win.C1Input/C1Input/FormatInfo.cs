// Stand-in for ComponentOne's C1.Win.C1Input FormatInfo and ParseInfo (not available here): how a
// C1TextBox shows its Value as text and reads typed text back, written from the forms' designer code.
using System;
using System.Globalization;

namespace C1.Win.C1Input
{
    /// <summary>
    /// Display or edit format of a C1TextBox. A property set on the FormatInfo is its own; one not set
    /// comes from the control when Inherit holds its flag (the control's default otherwise).
    /// </summary>
    public class FormatInfo
    {
        readonly C1TextBox owner;
        FormatInfoInheritFlags inherit = FormatInfoInheritFlags.All;
        FormatInfoInheritFlags own;
        FormatTypeEnum formatType;
        string customFormat = "";
        string nullText = "";
        bool emptyAsNull, trimStart, trimEnd;

        internal FormatInfo(C1TextBox owner) { this.owner = owner; }

        public FormatInfoInheritFlags Inherit
        {
            get { return inherit; }
            set { inherit = value; Changed(); }
        }

        public FormatTypeEnum FormatType
        {
            get { return Pick(FormatInfoInheritFlags.FormatType, formatType, owner.FormatType, FormatTypeEnum.DefaultFormat); }
            set { formatType = value; Set(FormatInfoInheritFlags.FormatType); }
        }

        public string CustomFormat
        {
            get { return Pick(FormatInfoInheritFlags.CustomFormat, customFormat, owner.CustomFormat, ""); }
            set { customFormat = value ?? ""; Set(FormatInfoInheritFlags.CustomFormat); }
        }

        public bool EmptyAsNull
        {
            get { return Pick(FormatInfoInheritFlags.EmptyAsNull, emptyAsNull, owner.EmptyAsNull, false); }
            set { emptyAsNull = value; Set(FormatInfoInheritFlags.EmptyAsNull); }
        }

        public string NullText
        {
            get { return Pick(FormatInfoInheritFlags.NullText, nullText, "", ""); }
            set { nullText = value ?? ""; Set(FormatInfoInheritFlags.NullText); }
        }

        public bool TrimStart
        {
            get { return Pick(FormatInfoInheritFlags.TrimStart, trimStart, owner.TrimStart, false); }
            set { trimStart = value; Set(FormatInfoInheritFlags.TrimStart); }
        }

        public bool TrimEnd
        {
            get { return Pick(FormatInfoInheritFlags.TrimEnd, trimEnd, false, false); }
            set { trimEnd = value; Set(FormatInfoInheritFlags.TrimEnd); }
        }

        T Pick<T>(FormatInfoInheritFlags flag, T mine, T control, T standard)
        {
            if ((own & flag) != 0)
                return mine;
            return (inherit & flag) != 0 ? control : standard;
        }

        void Set(FormatInfoInheritFlags flag)
        {
            own |= flag;
            Changed();
        }

        void Changed() { owner.FormatChanged(); }

        /// <summary>The .NET format string for the format type, or null for the value's own text.</summary>
        internal string FormatString
        {
            get
            {
                switch (FormatType)
                {
                    case FormatTypeEnum.CustomFormat: return CustomFormat.Length > 0 ? CustomFormat : null;
                    case FormatTypeEnum.ShortDate:
                    case FormatTypeEnum.NumericDate:
                    case FormatTypeEnum.RegionalDate:
                    case FormatTypeEnum.RegularDateNoTime: return "d";
                    case FormatTypeEnum.LongDate:
                    case FormatTypeEnum.LongDateFormat: return "D";
                    case FormatTypeEnum.ShortDateShortTime:
                    case FormatTypeEnum.ShortDateHourMinute: return "g";
                    case FormatTypeEnum.ShortDateLongTime:
                    case FormatTypeEnum.ShortDateWithLongTime: return "G";
                    case FormatTypeEnum.LongDateShortTime: return "f";
                    case FormatTypeEnum.LongTime: return "T";
                    case FormatTypeEnum.Currency: return "C";
                    case FormatTypeEnum.GeneralNumber: return "G";
                    case FormatTypeEnum.StandardNumber: return "N";
                    default: return null;
                }
            }
        }

        /// <summary>Text for a value: NullText for DBNull, else the value in this format.</summary>
        internal string Format(object value, bool editing)
        {
            if (value == null || value is DBNull)
                return editing ? "" : NullText;
            string format = FormatString;
            if (format == null && value is DateTime)
                format = ((DateTime)value).TimeOfDay == TimeSpan.Zero ? "d" : "G";
            IFormattable formattable = value as IFormattable;
            if (format != null && formattable != null)
                return formattable.ToString(format, CultureInfo.CurrentCulture);
            return Convert.ToString(value, CultureInfo.CurrentCulture);
        }

        /// <summary>Applies TrimStart/TrimEnd to typed text.</summary>
        internal string Trim(string text)
        {
            if (TrimStart) text = text.TrimStart();
            if (TrimEnd) text = text.TrimEnd();
            return text;
        }
    }

    /// <summary>How typed numbers are read.</summary>
    public class ParseInfo
    {
        NumberStyleFlags numberStyle = NumberStyleFlags.Integer | NumberStyleFlags.AllowDecimalPoint;
        bool ownNumberStyle;

        public ParseInfoInheritFlags Inherit { get; set; } = ParseInfoInheritFlags.All;

        public NumberStyleFlags NumberStyle
        {
            get { return numberStyle; }
            set { numberStyle = value; ownNumberStyle = true; }
        }

        /// <summary>The styles a typed number is parsed with: the ones set, else a plain amount with
        /// thousands separators, currency sign and parentheses.</summary>
        internal NumberStyles Styles
        {
            get
            {
                return ownNumberStyle
                    ? (NumberStyles)numberStyle
                    : NumberStyles.Number | NumberStyles.AllowCurrencySymbol | NumberStyles.AllowParentheses;
            }
        }
    }
}
