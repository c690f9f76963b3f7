// Stand-in for the enumerations, event arguments and delegates of ComponentOne's C1.Win.C1Input
// (not available here), written from what the parts' forms set and handle; the numeric values are
// this stand-in's own.
using System;

namespace C1.Win.C1Input
{
    /// <summary>How a value is shown or edited as text.</summary>
    public enum FormatTypeEnum
    {
        DefaultFormat,
        ShortDate,
        LongDate,
        CustomFormat,
        ShortDateShortTime,
        ShortDateHourMinute,
        NumericDate,
        LongDateFormat,
        LongTime,
        Currency,
        ShortDateLongTime,
        RegionalDate,
        LongDateShortTime,
        ShortDateWithLongTime,
        GeneralNumber,
        StandardNumber,
        RegularDateNoTime
    }

    /// <summary>Which properties of a FormatInfo come from its control.</summary>
    [Flags]
    public enum FormatInfoInheritFlags
    {
        None = 0,
        FormatType = 1,
        CustomFormat = 2,
        NullText = 4,
        EmptyAsNull = 8,
        TrimStart = 16,
        TrimEnd = 32,
        Trim = TrimStart | TrimEnd,
        EditMode = 64,
        Content = 128,
        TimeSpanFormat = 256,
        ShowOffset = 512,
        ShowNullText = 1024,
        CalendarType = 2048,
        NegativeInRed = 4096,
        Alignment = 8192,
        All = 16383
    }

    /// <summary>Which properties of a ParseInfo come from its control.</summary>
    [Flags]
    public enum ParseInfoInheritFlags
    {
        None = 0,
        FormatType = 1,
        CustomFormat = 2,
        NullText = 4,
        TrimStart = 16,
        TrimEnd = 32,
        ErrorMessage = 64,
        CaseSensitive = 128,
        All = 247
    }

    /// <summary>What a typed number may hold.</summary>
    [Flags]
    public enum NumberStyleFlags
    {
        None = 0,
        AllowLeadingWhite = 1,
        AllowTrailingWhite = 2,
        AllowLeadingSign = 4,
        Integer = AllowLeadingWhite | AllowTrailingWhite | AllowLeadingSign,
        AllowDecimalPoint = 32,
        AllowExponent = 128
    }

    public enum VisualStyle
    {
        Custom,
        System,
        Office2007Blue,
        Office2010Blue,
        Office2010Silver,
        Office2013,
        Default
    }

    /// <summary>The buttons a drop-down control shows at its right edge.</summary>
    [Flags]
    public enum DropDownControlButtonFlags
    {
        None = 0,
        UpDown = 1,
        DropDown = 2
    }

    public enum InitialSelectionEnum
    {
        SelectAll,
        CaretAtStart,
        FirstField
    }

    public enum VerticalAlignEnum
    {
        Top,
        Middle,
        Center = Middle,
        Bottom
    }

    public class DropDownClosedEventArgs : EventArgs
    {
        public DropDownClosedEventArgs(bool selectionDone) { SelectionDone = selectionDone; }

        /// <summary>True when the drop-down closed because a value was picked.</summary>
        public bool SelectionDone { get; }
    }

    public delegate void DropDownClosedEventHandler(object sender, DropDownClosedEventArgs e);
}

namespace C1.Win.C1Input.Classic
{
    // Named by a C# using line only; this marker makes the namespace exist.
    internal interface INamespace { }
}
