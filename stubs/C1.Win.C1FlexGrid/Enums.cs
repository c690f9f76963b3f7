// Stand-in for the enumerations of the ComponentOne grid (C1.Win.C1FlexGrid, including
// C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum) and the empty namespaces that the parts
// import. Only the values the parts use, plus the defaults the stand-in needs.
using System;

namespace C1.Win.C1FlexGrid
{
    public enum AggregateEnum { Clear, Sum }

    public enum AllowDraggingEnum { None, Rows }

    [Flags]
    public enum AllowMergingEnum { None = 0, FixedOnly = 1, Nodes = 2, Spill = 4 }

    public enum AllowResizingEnum { None, Columns, Both }

    public enum AllowSortingEnum { None, SingleColumn }

    public enum AllowFiltering { Default, ByValue }

    public enum AutoSearchEnum { None, FromTop }

    public enum CheckEnum { None, Checked, Unchecked }

    [Flags]
    public enum ClearFlags { Style = 1, Content = 2, UserData = 4, All = 7 }

    public enum ClipboardCopyModeEnum { None, DataAndAllHeaders }

    public enum DrawModeEnum { Normal, OwnerDraw }

    public enum FocusRectEnum { None, Light, Solid, Heavy }

    public enum HighLightEnum { Always, Never, WithFocus }

    public enum HitTestTypeEnum { None, Cell, ColumnHeader, RowHeader, Checkbox }

    public enum KeyActionEnum { None, MoveDown, MoveAcross, MoveAcrossOut }

    [Flags]
    public enum PrintGridFlags { None = 0, ShowPreviewDialog = 1, ShowPrintDialog = 2, FitToPageWidth = 4 }

    public enum ScrollFlags { None, DelayedScroll, AlwaysVisible }

    public enum SelectionModeEnum { Default, Cell, CellRange, Row, RowRange, Column, ColumnRange, ListBox }

    public enum ShowSortPositionEnum { None, Auto }

    public enum ShowThemedHeadersEnum { None, Columns, Rows, Both }

    [Flags]
    public enum SortFlags { None = 0, Ascending = 1, Descending = 2, UseColSort = 4 }

    public enum SubtotalPositionEnum { BelowData, AboveData }

    public enum TextAlignEnum { GeneralCenter, LeftCenter, CenterCenter, RightCenter }

    [Flags]
    public enum TreeStyleFlags { None = 0, Lines = 1, Symbols = 2, Simple = 3, Complete = 7 }

    public enum VisualStyle { Custom, Office2007Blue, Office2010Blue }

    /// <summary>The built-in styles of a grid's style collection (Standard is a caller's name for Normal).</summary>
    public enum CellStyleEnum { Normal, Alternate, Fixed, Highlight, Focus, Editor, Disabled, Subtotal0, Standard }
}

namespace C1.Win.C1FlexGrid.Util.BaseControls
{
    public enum BorderStyleEnum { None, FixedSingle, Light3D }
}

namespace C1.Win.C1FlexGrid.Util
{
    // Imported by the parts; holds nothing they use.
    internal static class NamespaceMarker { }
}

namespace C1.Win.C1FlexGrid.Classic
{
    // Imported by the parts; holds nothing they use.
    internal static class NamespaceMarker { }
}
