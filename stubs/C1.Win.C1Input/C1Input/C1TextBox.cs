// Stand-in for ComponentOne's C1.Win.C1Input.C1TextBox (not available here): a Windows Forms
// TextBox whose Value is typed by DataType, shown through DisplayFormat and read back from typed text
// through EditFormat and ParseInfo; empty text gives DBNull. Written from the parts' callers.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace C1.Win.C1Input
{
    public class C1TextBox : TextBox, ISupportInitialize
    {
        Type dataType;
        object value = DBNull.Value;
        bool initializing;
        bool settingText;      // the text is being written by this control
        bool textValid = true; // the current text was read into Value
        bool typed;            // the current text comes from the keyboard
        bool textByCode;       // Text is being set by the caller
        FormatTypeEnum formatType;
        string customFormat = "";
        bool emptyAsNull, trimStart;

        public C1TextBox()
        {
            dataType = DefaultDataType;
            DisplayFormat = new FormatInfo(this);
            EditFormat = new FormatInfo(this);
            ParseInfo = new ParseInfo();
        }

        internal virtual Type DefaultDataType { get { return typeof(string); } }

        /// <summary>Raised when Value changes, by code or by typing.</summary>
        public event EventHandler ValueChanged;

        public FormatInfo DisplayFormat { get; }

        public FormatInfo EditFormat { get; }

        public ParseInfo ParseInfo { get; }

        public Type DataType
        {
            get { return dataType; }
            set
            {
                dataType = value ?? typeof(string);
                try { this.value = Coerce(this.value); }
                catch (FormatException) { this.value = DBNull.Value; }
                ShowValue();
            }
        }

        /// <summary>The value: of DataType, or DBNull when there is none.</summary>
        [Bindable(true)]
        public object Value
        {
            get { return value; }
            set { SetValue(Coerce(value)); }
        }

        public bool ValueIsDbNull
        {
            get { return value is DBNull; }
            set { if (value) Value = DBNull.Value; }
        }

        public override string Text
        {
            get { return base.Text; }
            set
            {
                textByCode = true;
                try { base.Text = value; }
                finally { textByCode = false; }
            }
        }

        public FormatTypeEnum FormatType
        {
            get { return formatType; }
            set { formatType = value; FormatChanged(); }
        }

        public string CustomFormat
        {
            get { return customFormat; }
            set { customFormat = value ?? ""; FormatChanged(); }
        }

        public bool EmptyAsNull
        {
            get { return emptyAsNull; }
            set { emptyAsNull = value; FormatChanged(); }
        }

        public bool TrimStart
        {
            get { return trimStart; }
            set { trimStart = value; FormatChanged(); }
        }

        /// <summary>Only number keys are taken when DataType is a number.</summary>
        public bool NumericInput { get; set; } = true;

        /// <summary>Kept for the designer; Text and Value stay in step either way.</summary>
        public bool TextDetached { get; set; }

        public InitialSelectionEnum InitialSelection { get; set; }

        public VerticalAlignEnum VerticalAlign { get; set; }

        public bool AutoChangePosition { get; set; } = true;

        public VisualStyle VisualStyle { get; set; }

        public VisualStyle VisualStyleBaseStyle { get; set; }

        public Color BorderColor { get; set; }

        public void BeginInit() { initializing = true; }

        public void EndInit()
        {
            initializing = false;
            if (textValid)
                ShowValue();
        }

        internal void FormatChanged()
        {
            if (DisplayFormat != null && EditFormat != null)
                ShowValue();
        }

        FormatInfo CurrentFormat { get { return Focused ? EditFormat : DisplayFormat; } }

        /// <summary>Sets Value (already of DataType) and shows it; ValueChanged when it differs.</summary>
        internal void SetValue(object newValue)
        {
            bool changed = !Equals(value, newValue);
            value = newValue;
            ShowValue();
            if (changed)
                OnValueChanged(EventArgs.Empty);
        }

        protected virtual void OnValueChanged(EventArgs e)
        {
            ValueChanged?.Invoke(this, e);
        }

        /// <summary>Writes Value into the text in the current format.</summary>
        internal void ShowValue() { ShowValue(Focused); }

        void ShowValue(bool editing)
        {
            if (initializing || IsDisposed)
                return;
            string text = (editing ? EditFormat : DisplayFormat).Format(value, editing);
            textValid = true;
            typed = false;
            if (text == base.Text)
                return;
            settingText = true;
            try { base.Text = text; }
            finally { settingText = false; }
        }

        protected override void OnTextChanged(EventArgs e)
        {
            if (!settingText && DisplayFormat != null)
            {
                object parsed;
                textValid = TryParse(base.Text, CurrentFormat, out parsed);
                typed = !textByCode;
                if (textValid && !Equals(parsed, value))
                {
                    value = parsed;
                    OnValueChanged(EventArgs.Empty);
                }
            }
            base.OnTextChanged(e);
        }

        protected override void OnEnter(EventArgs e)
        {
            base.OnEnter(e);
            if (textValid)
                ShowValue();
            if (InitialSelection == InitialSelectionEnum.CaretAtStart)
                Select(0, 0);
        }

        protected override void OnLeave(EventArgs e)
        {
            base.OnLeave(e);
            // Typed text that is no value goes back to the last value; text set by code stays.
            if (textValid || typed)
                ShowValue(false);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (!e.Handled && NumericInput && IsNumber(dataType) && !char.IsControl(e.KeyChar) && !IsNumberChar(e.KeyChar))
                e.Handled = true;
        }

        static bool IsNumberChar(char c)
        {
            NumberFormatInfo nf = CultureInfo.CurrentCulture.NumberFormat;
            string s = c.ToString();
            return char.IsDigit(c) || s == nf.NumberDecimalSeparator || s == nf.NumberGroupSeparator ||
                   s == nf.NegativeSign || s == nf.PositiveSign || s == nf.CurrencySymbol || c == '(' || c == ')';
        }

        internal static bool IsNumber(Type t)
        {
            switch (Type.GetTypeCode(t))
            {
                case TypeCode.Byte: case TypeCode.SByte: case TypeCode.Int16: case TypeCode.UInt16:
                case TypeCode.Int32: case TypeCode.UInt32: case TypeCode.Int64: case TypeCode.UInt64:
                case TypeCode.Single: case TypeCode.Double: case TypeCode.Decimal:
                    return true;
                default:
                    return false;
            }
        }

        /// <summary>Brings a value given by code to DataType (strings are read as typed text).</summary>
        object Coerce(object v)
        {
            if (v == null || v is DBNull)
                return DBNull.Value;
            if (dataType.IsInstanceOfType(v))
                return v;
            string s = v as string;
            if (s != null)
            {
                object parsed;
                if (TryParse(s, EditFormat, out parsed))
                    return parsed;
                throw new FormatException("'" + s + "' is not a valid " + dataType.Name + " value for " + Name + ".");
            }
            if (dataType == typeof(string))
                return Convert.ToString(v, CultureInfo.CurrentCulture);
            if (v is IConvertible)
                return Convert.ChangeType(v, dataType, CultureInfo.CurrentCulture);
            return v;
        }

        /// <summary>Reads text as a value of DataType; empty (or NullText) text is DBNull.</summary>
        internal bool TryParse(string text, FormatInfo format, out object result)
        {
            result = DBNull.Value;
            text = format.Trim(text ?? "");
            if (text.Length == 0 || (format.NullText.Length > 0 && text == format.NullText))
            {
                if (dataType == typeof(string) && !format.EmptyAsNull)
                    result = "";
                return true;
            }
            CultureInfo culture = CultureInfo.CurrentCulture;
            if (dataType == typeof(string))
            {
                result = text;
                return true;
            }
            if (dataType == typeof(DateTime))
            {
                DateTime d;
                string f = format.FormatString;
                bool ok = (f != null && DateTime.TryParseExact(text.Trim(), f, culture, DateTimeStyles.AllowWhiteSpaces, out d))
                          || DateTime.TryParse(text, culture, DateTimeStyles.AllowWhiteSpaces, out d);
                result = d;
                return ok;
            }
            if (IsNumber(dataType))
            {
                decimal n;
                if (!decimal.TryParse(text, ParseInfo.Styles, culture, out n))
                {
                    double dbl;
                    if (!double.TryParse(text, ParseInfo.Styles | NumberStyles.Float, culture, out dbl))
                        return false;
                    if (dataType != typeof(double) && dataType != typeof(float))
                        return false;
                    result = Convert.ChangeType(dbl, dataType, culture);
                    return true;
                }
                try { result = Convert.ChangeType(n, dataType, culture); }
                catch (OverflowException) { return false; }
                return true;
            }
            try
            {
                if (dataType == typeof(TimeSpan))
                    result = TimeSpan.Parse(text, culture);
                else
                    result = Convert.ChangeType(text, dataType, culture);
                return true;
            }
            catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is OverflowException)
            {
                return false;
            }
        }
    }
}
