' Stand-in for the Infragistics grid: the setting names the screens and designers use.
' The grid keeps each setting; the few that a DataGridView can show are applied in UltraGrid.

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>
    ''' Infragistics' Activation also has ActivateOnly, which this stub lacks.
    ''' </summary>
    Public Enum Activation
        AllowEdit
        NoEdit
        Disabled
    End Enum

    Public Enum CellClickAction
        [Default]
        EditAndSelectText
        CellSelect
    End Enum

    Public Enum HeaderClickAction
        [Default]
        SortSingle
        SortMulti
    End Enum

    Public Enum ScrollStyle
        [Default]
        Immediate
    End Enum

    Public Enum ScrollBounds
        [Default]
        ScrollToFill
        ScrollToLastItem
    End Enum

    Public Enum ViewStyleBand
        [Default]
        OutlookGroupBy
    End Enum

    Public Enum AutoFitStyle
        None
        ResizeAllColumns
        ExtendLastColumn
    End Enum

    Public Enum AllowColSizing
        [Default]
        Free
        Synchronized
    End Enum

    Public Enum AllowColMoving
        [Default]
        WithinGroup
    End Enum

    Public Enum AllowAddNew
        [Default]
        Yes
    End Enum

    Public Enum PerformAutoSizeType
        None
        VisibleRows
    End Enum

    Public Enum ColumnAutoSizeMode
        [Default]
        AllRowsInBand
    End Enum

    Public Enum UpdateMode
        [Default]
        OnCellChangeOrLostFocus
    End Enum

    ''' <summary>
    ''' Only Sum exists here; Infragistics' SummaryType also has Average, Count, Minimum and
    ''' Maximum, among others.
    ''' </summary>
    Public Enum SummaryType
        Sum
    End Enum

    Public Enum SelectType
        [Default]
        [Single]
        Extended
        ExtendedAutoDrag
    End Enum

    Public Enum SortIndicator
        None
        Ascending
        Descending
    End Enum

    Public Enum RowSizing
        [Default]
        AutoFree
    End Enum

    Public Enum GridRowType
        DataRow
    End Enum

    Public Enum RowFilterMode
        [Default]
        AllRowsInBand
    End Enum

    Public Enum FixedHeaderIndicator
        [Default]
        Button
    End Enum

    Public Enum FilterComparisionOperator
        Contains
    End Enum

    Public Enum FilterLogicalOperator
        [And]
    End Enum

    Public Enum RowScrollAction
        LineUp
        LineDown
    End Enum

End Namespace
