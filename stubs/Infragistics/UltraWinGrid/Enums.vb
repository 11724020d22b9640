' Stand-in for the Infragistics UltraWinGrid control (not to be had here): its enums.
Namespace Infragistics.Win.UltraWinGrid

    Public Enum SelectType
        [Default]
        None
        [Single]
        Extended
        SingleAutoDrag
        ExtendedAutoDrag
    End Enum

    ''' <summary>What a click in a cell does: Edit enters edit mode; RowSelect selects the row.</summary>
    Public Enum CellClickAction
        [Default]
        Edit
        RowSelect
        CellSelect
        EditAndSelectText
    End Enum

    Public Enum AutoFitStyle
        None
        ResizeAllColumns
        ExtendLastColumn
    End Enum

    Public Enum ScrollStyle
        [Default]
        Deferred
        Immediate
    End Enum

    Public Enum Scrollbars
        [Default]
        None
        Horizontal
        Vertical
        Both
        Automatic
    End Enum

    Public Enum ScrollBounds
        ScrollToLastItem
        ScrollToFill
    End Enum

    Public Enum AllowColSizing
        [Default]
        None
        Free
        Synchronized
    End Enum

    Public Enum RowSizing
        [Default]
        Fixed
        Free
        Sychronized
    End Enum

    Public Enum AllowAddNew
        [Default]
        No
        Yes
        TemplateOnBottom
        TemplateOnTop
        FixedAddRowOnBottom
        FixedAddRowOnTop
    End Enum

    Public Enum AllowColSwapping
        [Default]
        NotAllowed
        WithinBand
    End Enum

    Public Enum AllowColMoving
        [Default]
        NotAllowed
        WithinBand
    End Enum

    Public Enum ColumnAutoSizeMode
        [Default]
        None
        VisibleRows
        AllRowsInBand
    End Enum

    Public Enum RowConnectorStyle
        [Default]
        None
        Solid
    End Enum

    Public Enum TabNavigation
        NextCell
        NextControl
    End Enum

    Public Enum ViewStyle
        SingleBand
        MultiBand
    End Enum

    Public Enum UltraComboStyle
        DropDown
        DropDownList
    End Enum

    Public Enum ColumnStyle
        [Default]
        Edit
        EditButton
        CheckBox
        DropDown
        DropDownList
        DropDownValidate
        Button
    End Enum

    Public Enum FixedHeaderIndicator
        [Default]
        Button
        None
    End Enum

    ''' <summary>Whether a cell may be edited: AllowEdit, NoEdit (read only), Disabled.</summary>
    Public Enum Activation
        AllowEdit
        ActivateOnly
        NoEdit
        Disabled
    End Enum

    Public Enum UpdateMode
        OnRowChange
        OnCellChange
        OnRowChangeOrLostFocus
        OnCellChangeOrLostFocus
        OnUpdate
    End Enum

    Public Enum SortIndicator
        [Default]
        None
        Ascending
        Descending
        Disabled
    End Enum

    Public Enum RowSelectorHeaderStyle
        [Default]
        None
        SeparateElement
        ExtendFirstColumn
    End Enum

    Public Enum ColumnSizingArea
        [Default]
        HeadersOnly
        CellsOnly
        EntireColumn
    End Enum

    Public Enum ShowBandLabels
        [Default]
        All
        None
        GroupByBoxOnly
        IntermediateBandsOnly
    End Enum

    Public Enum RowFilterAction
        [Default]
        DisableFilteredOutRows
        HideFilteredOutRows
        AppearancesOnly
    End Enum

    Public Enum RowLayoutStyle
        None
        ColumnLayout
        GroupLayout
    End Enum

    ''' <summary>How the conditions on one column combine.</summary>
    Public Enum FilterLogicalOperator
        [And]
        [Or]
    End Enum

    ''' <summary>How a filter condition compares a cell's value with its operand.</summary>
    Public Enum FilterComparisionOperator
        Equals
        ''' <summary>
        ''' Equals and the members from here down are only part of the library's operators. The real
        ''' enum also has members such as Match, EndsWith, DoesNotContain and Custom, which this
        ''' stub lacks.
        ''' </summary>
        NotEquals
        LessThan
        LessThanOrEqualTo
        GreaterThan
        GreaterThanOrEqualTo
        [Like]
        NotLike
        StartsWith
        Contains
    End Enum

    Public Enum SummaryPosition
        UseSummaryPositionColumn
        Left
        Center
        Right
    End Enum

    Public Enum CellDisplayStyle
        [Default]
        FullEditor
        FormattedText
        PlainText
    End Enum

    Public Enum FilterOperatorDefaultValue
        [Default]
        Equals
        Contains
        StartsWith
    End Enum

    Public Enum SummaryType
        Sum
        Average
        Minimum
        Maximum
        Count
    End Enum

    Public Enum ButtonDisplayStyle
        [Default]
        Always
        OnMouseEnter
        OnCellActivate
        OnRowActivate
    End Enum

    ''' <summary>The actions PerformAction carries out.</summary>
    Public Enum UltraGridAction
        ''' <summary>
        ''' The library's UltraGridAction has many more navigation, selection and editing actions.
        ''' This stub keeps only these nine.
        ''' </summary>
        AboveCell
        BelowCell
        NextCell
        PrevCell
        CommitRow
        DeactivateCell
        EnterEditMode
        ExitEditMode
        UndoCell
    End Enum

    Public Enum LabelPosition
        [Default]
        None
        Left
        Top
        LabelOnly
    End Enum

    Public Enum HeaderClickAction
        [Default]
        [Select]
        SortSingle
        SortMulti
    End Enum

    <Flags>
    Public Enum SummaryDisplayAreas
        None = 0
        [Default] = 1
        Top = 2
        Bottom = 4
        TopFixed = 8
        BottomFixed = 16
    End Enum

    Public Enum AllowRowSummaries
        [Default]
        [False]
        [True]
    End Enum

    Public Enum RowScrollAction
        LineUp
        LineDown
        PageUp
        PageDown
        ActiveRowAtTop
    End Enum

End Namespace
