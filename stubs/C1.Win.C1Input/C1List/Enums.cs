// Stand-in for the enumerations, event arguments and delegates of ComponentOne's C1.Win.C1List (not
// available here), written from what the parts' forms set and handle; the numeric values are this
// stand-in's own.
using System;

namespace C1.Win.C1List
{
    public enum LineStyleEnum
    {
        None,
        Single,
        Double,
        Raised,
        Inset
    }

    /// <summary>Where the drop-down list opens; the Right... values align it with the combo's right edge.</summary>
    public enum DropdownPositionEnum
    {
        Default,
        LeftDown,
        RightDown,
        LeftUp,
        Free,
        BottomAutomatic,
        PreferredBelow,
        ListAlignedWithScreen,
        LeftRight,
        Automatic,
        TopOrBottom,
        FauxTopRight,
        ClosestToID,
        BestFitCenter,
        BelowLeft
    }

    public enum DropModeEnum
    {
        Automatic,
        Manual,
        Auto = Automatic
    }

    /// <summary>Horizontal alignment of a column's text (General: numbers right, text left).</summary>
    public enum AlignHorzEnum
    {
        General,
        Near,
        Left = Near,
        Center,
        Far,
        Justify
    }

    public enum VisualStyle
    {
        Custom,
        System,
        Office2007Blue,
        Office2010Blue
    }

    /// <summary>DropdownCombo takes any typed text; DropdownList only the list's items.</summary>
    public enum ComboStyleEnum
    {
        DropdownCombo,
        SimpleCombo,
        DropdownList
    }

    /// <summary>Normal: rows come from DataSource; AddItem: from AddItem calls.</summary>
    public enum DataModeEnum
    {
        Normal,
        AddItem
    }

    /// <summary>Raised when the text left in a combo matches no item of its list.</summary>
    public class NotInListEventArgs : EventArgs
    {
        public NotInListEventArgs(string newEntry) { NewEntry = newEntry; }

        public string NewEntry { get; }
    }

    public delegate void NotInListEventHandler(object sender, NotInListEventArgs e);
}
