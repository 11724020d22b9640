' Stand-in for the Infragistics UltraWinGrid control (not to be had here): the layout, its bands, columns and filters.
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinDataSource

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>The settings of a grid or combo: its bands, their columns, the override and the plain look settings.</summary>
    Public Class UltraGridLayout
        Friend ReadOnly Owner As IGridOwner
        ''' <summary>The designer's bands (the binding adds none to these until the source is bound).</summary>
        Public ReadOnly Property BandsSerializer As BandsCollection

        ''' <summary>The bands, matched to the source's bands first.</summary>
        Public ReadOnly Property Bands As BandsCollection
            Get
                Owner.EnsureBound()
                Return BandsSerializer
            End Get
        End Property
        Public ReadOnly Property Override As New UltraGridOverride
        Public ReadOnly Property GroupByBox As New GroupByBox
        Public ReadOnly Property EmptyRowSettings As New EmptyRowSettings

        Public Property Appearance As AppearanceBase
        Public Property CaptionAppearance As AppearanceBase
        Public Property CaptionVisible As DefaultableBoolean
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public Property Scrollbars As Scrollbars
        Public Property AutoFitStyle As AutoFitStyle
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property ScrollBarLook As Object
        Public Property BorderStyle As UIElementBorderStyle
        Public Property TabNavigation As TabNavigation
        Public Property RowConnectorStyle As RowConnectorStyle
        Public Property ViewStyle As ViewStyle
        Public Property UseFixedHeaders As Boolean
        Public Property ColumnChooserEnabled As DefaultableBoolean

        Friend Sub New(owner As IGridOwner)
            Me.Owner = owner
            BandsSerializer = New BandsCollection(Me)
        End Sub

        ''' <summary>The element tree of the rows on screen (rows, cells, their text elements), made afresh.</summary>
        Public ReadOnly Property UIElement As UIElement
            Get
                Return Owner.BuildUIElement()
            End Get
        End Property
    End Class

    ''' <summary>What the layout's owner (grid or combo) gives its parts.</summary>
    Friend Interface IGridOwner
        Function BuildUIElement() As UIElement
        Sub LayoutChanged()
        Sub SortChanged()
        Sub FilterChanged()
        Sub BandsReplaced()
        Sub EnsureBound()
    End Interface

    ''' <summary>Default settings for bands, rows and cells (CellClickAction and the Allow* settings are followed).</summary>
    Public Class UltraGridOverride
        Public Property CellClickAction As CellClickAction
        Public Property AllowUpdate As DefaultableBoolean
        Public Property AllowAddNew As AllowAddNew
        Public Property AllowDelete As DefaultableBoolean
        Public Property SelectTypeRow As SelectType
        Public Property SelectTypeCell As SelectType
        Public Property SelectTypeCol As SelectType
        Public Property RowSelectors As DefaultableBoolean
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CellPadding As Integer
        Public Property AllowColSizing As AllowColSizing
        Public Property RowSizing As RowSizing
        Public Property AllowColMoving As AllowColMoving
        Public Property AllowColSwapping As AllowColSwapping
        Public Property ColumnAutoSizeMode As ColumnAutoSizeMode
        Public Property AllowRowFiltering As DefaultableBoolean
        Public Property WrapHeaderText As DefaultableBoolean
        Public Property RowSelectorHeaderStyle As RowSelectorHeaderStyle
        Public Property ColumnSizingArea As ColumnSizingArea
        Public Property DefaultRowHeight As Integer
        Public Property RowFilterAction As RowFilterAction
        Public Property RowSpacingAfter As Integer
        Public Property RowSpacingBefore As Integer
        Public Property FilterOperatorDefaultValue As FilterOperatorDefaultValue
        Public Property SummaryDisplayArea As SummaryDisplayAreas
        Public Property AllowRowSummaries As AllowRowSummaries
        Public Property SummaryFooterCaptionVisible As DefaultableBoolean
        Public Property SelectedAppearancesEnabled As DefaultableBoolean
        Public Property ActiveCellAppearance As AppearanceBase
        Public Property ActiveRowAppearance As AppearanceBase
        Public Property AddRowAppearance As AppearanceBase
        Public Property AddRowCellAppearance As AppearanceBase
        Public Property CardAreaAppearance As AppearanceBase
        Public Property CardCaptionAppearance As AppearanceBase
        Public Property CellAppearance As AppearanceBase
        Public Property GroupByRowAppearance As AppearanceBase
        Public Property HeaderAppearance As AppearanceBase
        Public Property HotTrackCellAppearance As AppearanceBase
        Public Property HotTrackHeaderAppearance As AppearanceBase
        Public Property RowAppearance As AppearanceBase
        Public Property RowSelectorAppearance As AppearanceBase
        Public Property SelectedCellAppearance As AppearanceBase
        Public Property SelectedRowAppearance As AppearanceBase
        Public Property SummaryFooterAppearance As AppearanceBase
        Public Property SummaryFooterCaptionAppearance As AppearanceBase
        Public Property SummaryValueAppearance As AppearanceBase
        Public Property TemplateAddRowAppearance As AppearanceBase
        Public Property TemplateAddRowCellAppearance As AppearanceBase
    End Class

    Public Class GroupByBox
        Public Property Appearance As AppearanceBase
        Public Property BandLabelAppearance As AppearanceBase
        Public Property PromptAppearance As AppearanceBase
        Public Property BorderStyle As UIElementBorderStyle
        Public Property ShowBandLabels As ShowBandLabels
    End Class

    Public Class EmptyRowSettings
        Public Property CellAppearance As AppearanceBase
        Public Property RowAppearance As AppearanceBase
    End Class

    Public Class UltraGridCardSettings
        Public Property CaptionField As String
    End Class

    ''' <summary>The bands of a layout: those the designer declares, then those the data binding adds.</summary>
    Public Class BandsCollection
        Implements IEnumerable

        Private ReadOnly _list As New List(Of UltraGridBand)
        Private ReadOnly _layout As UltraGridLayout

        Friend Sub New(layout As UltraGridLayout)
            _layout = layout
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraGridBand
            Get
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As UltraGridBand
            Get
                Return _list.First(Function(b) String.Equals(b.Key, key, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        ''' <summary>Adds a declared band; bands that an earlier binding made up are dropped so that the declared ones bind.</summary>
        Public Sub Add(band As UltraGridBand)
            band.Layout = _layout
            If _list.RemoveAll(Function(b) b.AutoCreated) > 0 Then _layout.Owner.BandsReplaced()
            _list.Add(band)
        End Sub

        ''' <summary>Adds a band that the binding makes for a data band with no declared band.</summary>
        Friend Sub AddAuto(band As UltraGridBand)
            band.Layout = _layout
            band.AutoCreated = True
            _list.Add(band)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    ''' <summary>A level of the grid: its columns, filters and sorted columns, matched to a data band.</summary>
    Public Class UltraGridBand
        Public Property Key As String
        Public ReadOnly Property Columns As ColumnsCollection
        Public ReadOnly Property ColumnFilters As ColumnFiltersCollection
        Public ReadOnly Property SortedColumns As SortedColumnsCollection
        Public ReadOnly Property Override As New UltraGridOverride
        Public ReadOnly Property Summaries As New SummarySettingsCollection
        Public ReadOnly Property CardSettings As New UltraGridCardSettings
        Public Property ColHeadersVisible As Boolean = True
        Public Property GroupHeadersVisible As Boolean = True
        Public Property RowLayoutStyle As RowLayoutStyle
        Public Property UseRowLayout As Boolean
        Public Property SummaryFooterCaption As String
        Public Property CardView As Boolean
        Public Property RowLayoutLabelPosition As LabelPosition
        Friend Layout As UltraGridLayout
        Friend DataBand As UltraDataBand
        Friend AutoCreated As Boolean

        ''' <summary>
        ''' In this stub parentIndex is ignored, while in the library it names the parent band. Here
        ''' a band's parent is just the band before it, because the binding pairs grid bands with
        ''' data bands by their order and finds child rows in the band at Index + 1.
        ''' </summary>
        Public Sub New(key As String, parentIndex As Integer)
            Me.Key = key
            Columns = New ColumnsCollection(Me)
            ColumnFilters = New ColumnFiltersCollection(Me)
            SortedColumns = New SortedColumnsCollection(Me)
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Dim i As Integer = 0
                For Each b As UltraGridBand In Layout.Bands
                    If b Is Me Then Return i
                    i += 1
                Next
                Return -1
            End Get
        End Property

        ''' <summary>The visible columns in the order of their headers' VisiblePosition.</summary>
        Friend Function VisibleColumns() As List(Of UltraGridColumn)
            Return Columns.Cast(Of UltraGridColumn).Where(Function(c) Not c.Hidden).OrderBy(Function(c) c.Header.VisiblePosition).ToList()
        End Function
    End Class

    ''' <summary>The columns of a band, by index or key (keys ignore case).</summary>
    Public Class ColumnsCollection
        Implements IEnumerable

        Private ReadOnly _list As New List(Of UltraGridColumn)
        Private ReadOnly _band As UltraGridBand

        Friend Sub New(band As UltraGridBand)
            _band = band
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraGridColumn
            Get
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As UltraGridColumn
            Get
                Dim c As UltraGridColumn = Find(key)
                If c Is Nothing Then Throw New ArgumentException("Key not found: " & key)
                Return c
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Friend Function Find(key As String) As UltraGridColumn
            For Each c As UltraGridColumn In _list
                If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Public Function Exists(key As String) As Boolean
            Return Find(key) IsNot Nothing
        End Function

        Public Function IndexOf(column As UltraGridColumn) As Integer
            Return _list.IndexOf(column)
        End Function

        Public Function Add(key As String) As UltraGridColumn
            Dim c As New UltraGridColumn(key)
            Add(c)
            Return c
        End Function

        Friend Sub Add(column As UltraGridColumn)
            column.Band = _band
            If column.Header.VisiblePosition < 0 Then column.Header.VisiblePosition = _list.Count
            _list.Add(column)
        End Sub

        Public Sub AddRange(columns As Object())
            For Each c As UltraGridColumn In columns
                Add(c)
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    ''' <summary>A grid column: its key, look, editing rules, editor, sort and formula.</summary>
    Public Class UltraGridColumn
        Private _hidden As Boolean
        Private _width As Integer = 100
        Private _sortIndicator As SortIndicator

        Public Property Key As String
        Public ReadOnly Property Header As ColumnHeader
        Public ReadOnly Property RowLayoutColumnInfo As New RowLayoutColumnInfo
        Public Property Band As UltraGridBand

        ''' <summary>Formats the value to text with Format, if set.</summary>
        Public Property FormatInfo As IFormatProvider
        Public Property Format As String
        Public Property CellActivation As Activation
        Public Property CellClickAction As CellClickAction
        Public Property CellDisplayStyle As CellDisplayStyle
        Public Property Style As ColumnStyle
        ''' <summary>A control that edits and shows the cells (an UltraCombo gives a drop-down list).</summary>
        Public Property EditorControl As Control
        ''' <summary>A component that edits the cells (an UltraCombo, or a control giving an embeddable editor).</summary>
        Public Property EditorComponent As Object
        Public Property ValueList As Object
        ''' <summary>Compares two UltraGridCell of this column for sorting.</summary>
        Public Property SortComparer As IComparer
        ''' <summary>A formula ([ColumnKey] references) computed for every row when the grid has a CalcManager.</summary>
        Public Property Formula As String
        Public Property AutoCompleteMode As AutoCompleteMode
        Public Property CellAppearance As AppearanceBase
        Public Property CellButtonAppearance As AppearanceBase
        Public Property ButtonDisplayStyle As ButtonDisplayStyle
        Public Property MaskInput As String
        Public Property MinWidth As Integer
        Public Property PromptChar As Char

        Public Sub New(key As String)
            Me.Key = key
            Header = New ColumnHeader(Me)
        End Sub

        ''' <summary>
        ''' In this stub groupIndex and sortIndex are dropped, unlike the library, which uses them
        ''' to place the column in group-by and sort order. The sort indicator is stored without
        ''' raising SortChanged. Rows are then sorted by each column's own indicator, taken in
        ''' column order.
        ''' </summary>
        Public Sub New(key As String, groupIndex As Integer, valueList As Object, sortIndex As Integer, sortIndicator As SortIndicator, hidden As Boolean)
            Me.New(key)
            Me.ValueList = valueList
            _sortIndicator = sortIndicator
            _hidden = hidden
        End Sub

        Private Sub Changed()
            If Band IsNot Nothing AndAlso Band.Layout IsNot Nothing Then Band.Layout.Owner.LayoutChanged()
        End Sub

        Public Property Hidden As Boolean
            Get
                Return _hidden
            End Get
            Set(value As Boolean)
                _hidden = value
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                Changed()
            End Set
        End Property

        Public Property SortIndicator As SortIndicator
            Get
                Return _sortIndicator
            End Get
            Set(value As SortIndicator)
                _sortIndicator = value
                If Band IsNot Nothing AndAlso Band.Layout IsNot Nothing Then Band.Layout.Owner.SortChanged()
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return If(Band Is Nothing, -1, Band.Columns.IndexOf(Me))
            End Get
        End Property

        ''' <summary>The bound data column (Nothing for a column the source lacks).</summary>
        Friend ReadOnly Property DataColumn As UltraDataColumn
            Get
                If Band Is Nothing OrElse Band.DataBand Is Nothing Then Return Nothing
                Return Band.DataBand.Columns.Find(Key)
            End Get
        End Property

        Public ReadOnly Property DataType As Type
            Get
                Dim dc As UltraDataColumn = DataColumn
                Return If(dc Is Nothing, GetType(String), dc.DataType)
            End Get
        End Property

        ''' <summary>The text of a value: Format through FormatInfo when set, else the value's own text.</summary>
        Friend Function FormatValue(value As Object) As String
            If value Is Nothing OrElse value Is DBNull.Value Then Return ""
            If Not String.IsNullOrEmpty(Format) AndAlso TypeOf value Is IFormattable Then
                Return DirectCast(value, IFormattable).ToString(Format, FormatInfo)
            End If
            Return Convert.ToString(value, FormatInfo)
        End Function
    End Class

    ''' <summary>A column's header: its caption (the key when unset) and position among the visible columns.</summary>
    Public Class ColumnHeader
        Private ReadOnly _column As UltraGridColumn
        Private _caption As String
        Private _visiblePosition As Integer = -1

        Public Property Appearance As AppearanceBase
        Public Property Fixed As Boolean
        Public Property FixedHeaderIndicator As FixedHeaderIndicator
        Public Property Enabled As Boolean = True

        Friend Sub New(column As UltraGridColumn)
            _column = column
        End Sub

        Public Property Caption As String
            Get
                Return If(_caption, _column.Key)
            End Get
            Set(value As String)
                _caption = value
                If _column.Band IsNot Nothing AndAlso _column.Band.Layout IsNot Nothing Then _column.Band.Layout.Owner.LayoutChanged()
            End Set
        End Property

        Public Property VisiblePosition As Integer
            Get
                Return _visiblePosition
            End Get
            Set(value As Integer)
                _visiblePosition = value
                If _column.Band IsNot Nothing AndAlso _column.Band.Layout IsNot Nothing Then _column.Band.Layout.Owner.LayoutChanged()
            End Set
        End Property
    End Class

    Public Class RowLayoutColumnInfo
        Public Property OriginX As Integer
        Public Property OriginY As Integer
        Public Property SpanX As Integer
        Public Property SpanY As Integer
        Public Property PreferredCellSize As Size
        Public Property PreferredLabelSize As Size
        Public Property MinimumLabelSize As Size
        Public Property LabelPosition As LabelPosition
        Public Property LabelSpan As Integer
        Public ReadOnly Property CellInsets As New Infragistics.Win.Layout.Insets
    End Class

    ''' <summary>A summary row setting (plain: the grid shows no summary footer).</summary>
    Public Class SummarySettings
        Public Property Appearance As AppearanceBase
        Public Property GroupBySummaryValueAppearance As AppearanceBase
        Public Property DisplayFormat As String

        ''' <summary>
        ''' In this stub every argument is dropped and the object keeps none of them. The library's
        ''' SummarySettings holds the key, summary type, source column and position it is built
        ''' with.
        ''' </summary>
        Public Sub New(key As String, summaryType As SummaryType, customSummaryCalculator As Object, sourceColumn As String, sourceColumnIndex As Integer, sourceColumnIsInBand As Boolean, bandKey As String, bandIndex As Integer, summaryPosition As SummaryPosition, summaryPositionColumn As String, summaryPositionColumnIndex As Integer, summaryPositionColumnIsInBand As Boolean)
        End Sub
    End Class

    Public Class SummarySettingsCollection
        Private ReadOnly _list As New List(Of SummarySettings)

        Public Sub AddRange(summaries As Object())
            For Each s As SummarySettings In summaries
                _list.Add(s)
            Next
        End Sub
    End Class

    ''' <summary>The filters of a band's columns, created on first use.</summary>
    Public Class ColumnFiltersCollection
        Private ReadOnly _band As UltraGridBand
        Private ReadOnly _filters As New Dictionary(Of String, ColumnFilter)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(band As UltraGridBand)
            _band = band
        End Sub

        Default Public ReadOnly Property Item(key As String) As ColumnFilter
            Get
                Dim f As ColumnFilter = Nothing
                If Not _filters.TryGetValue(key, f) Then
                    f = New ColumnFilter(_band, key)
                    _filters(key) = f
                End If
                Return f
            End Get
        End Property

        ''' <summary>True when the row passes every column's conditions.</summary>
        Friend Function Passes(row As UltraGridRow) As Boolean
            For Each f As ColumnFilter In _filters.Values
                If Not f.Passes(row) Then Return False
            Next
            Return True
        End Function
    End Class

    ''' <summary>The conditions on one column; a row passes when it meets all of them (any of them with Or).</summary>
    Public Class ColumnFilter
        Public ReadOnly Property FilterConditions As FilterConditionsCollection
        Public Property LogicalOperator As FilterLogicalOperator = FilterLogicalOperator.And
        Private ReadOnly _key As String

        Friend Sub New(band As UltraGridBand, key As String)
            _key = key
            FilterConditions = New FilterConditionsCollection(band)
        End Sub

        Friend Function Passes(row As UltraGridRow) As Boolean
            If FilterConditions.Count = 0 Then Return True
            Dim value As Object = row.Cells(_key).Value
            Dim ou As Boolean = (LogicalOperator = FilterLogicalOperator.Or)
            For Each c As FilterCondition In FilterConditions
                If c.Meets(value) = ou Then Return ou
            Next
            Return Not ou
        End Function
    End Class

    Public Class FilterConditionsCollection
        Inherits System.Collections.ObjectModel.Collection(Of FilterCondition)

        Private ReadOnly _band As UltraGridBand

        Friend Sub New(band As UltraGridBand)
            _band = band
        End Sub

        Public Overloads Function Add(comparisionOperator As FilterComparisionOperator, compareValue As Object) As FilterCondition
            Dim c As New FilterCondition(comparisionOperator, compareValue)
            Add(c)
            Return c
        End Function

        Private Sub Changed()
            If _band.Layout IsNot Nothing Then _band.Layout.Owner.FilterChanged()
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As FilterCondition)
            MyBase.InsertItem(index, item)
            Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed()
        End Sub
    End Class

    ''' <summary>One comparison: Equals (by value, or by text ignoring case) or Like (* and ? wildcards, ignoring case).</summary>
    Public Class FilterCondition
        Public Property ComparisionOperator As FilterComparisionOperator
        Public Property CompareValue As Object

        Public Sub New(comparisionOperator As FilterComparisionOperator, compareValue As Object)
            Me.ComparisionOperator = comparisionOperator
            Me.CompareValue = compareValue
        End Sub

        Friend Function Meets(value As Object) As Boolean
            Dim text As String = If(value Is DBNull.Value, "", Convert.ToString(value))
            Dim operand As String = If(CompareValue Is DBNull.Value, "", Convert.ToString(CompareValue))
            Select Case ComparisionOperator
                Case FilterComparisionOperator.Equals
                    Return Object.Equals(value, CompareValue) OrElse String.Equals(text, operand, StringComparison.OrdinalIgnoreCase)
                Case FilterComparisionOperator.NotEquals
                    Return Not (Object.Equals(value, CompareValue) OrElse String.Equals(text, operand, StringComparison.OrdinalIgnoreCase))
                Case FilterComparisionOperator.Like
                    Return CompilerServices.LikeOperator.LikeString(text, operand, CompareMethod.Text)
                Case FilterComparisionOperator.NotLike
                    Return Not CompilerServices.LikeOperator.LikeString(text, operand, CompareMethod.Text)
                Case FilterComparisionOperator.StartsWith
                    Return text.StartsWith(operand, StringComparison.OrdinalIgnoreCase)
                Case FilterComparisionOperator.Contains
                    Return text.IndexOf(operand, StringComparison.OrdinalIgnoreCase) >= 0
                Case Else
                    Dim c As Integer = CompareValues(value, CompareValue)
                    Select Case ComparisionOperator
                        Case FilterComparisionOperator.LessThan : Return c < 0
                        Case FilterComparisionOperator.LessThanOrEqualTo : Return c <= 0
                        Case FilterComparisionOperator.GreaterThan : Return c > 0
                        Case Else : Return c >= 0
                    End Select
            End Select
        End Function

        ''' <summary>Orders two values: empty first, then numbers by value, else by IComparable or text.</summary>
        Friend Shared Function CompareValues(a As Object, b As Object) As Integer
            Dim aEmpty As Boolean = a Is Nothing OrElse a Is DBNull.Value
            Dim bEmpty As Boolean = b Is Nothing OrElse b Is DBNull.Value
            If aEmpty OrElse bEmpty Then Return If(aEmpty, 0, 1) - If(bEmpty, 0, 1)
            If IsNumeric(a) AndAlso IsNumeric(b) AndAlso Not TypeOf a Is String Then Return Convert.ToDouble(a).CompareTo(Convert.ToDouble(b))
            If a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable Then Return DirectCast(a, IComparable).CompareTo(b)
            Return String.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCultureIgnoreCase)
        End Function
    End Class

    ''' <summary>The band's sorted columns; RefreshSort sorts the rows again.</summary>
    Public Class SortedColumnsCollection
        Private ReadOnly _band As UltraGridBand

        Friend Sub New(band As UltraGridBand)
            _band = band
        End Sub

        ''' <summary>
        ''' Here regroup is ignored, and the collection holds no columns, unlike the library's
        ''' SortedColumns. The call only bumps the owner's version, so the rows are made and sorted
        ''' again. The order comes from each column's SortIndicator, in column order, and ties keep
        ''' their source order.
        ''' </summary>
        Public Sub RefreshSort(regroup As Boolean)
            If _band.Layout IsNot Nothing Then _band.Layout.Owner.SortChanged()
        End Sub
    End Class

End Namespace
