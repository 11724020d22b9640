' Stand-in for the Infragistics UltraWinGrid control (not to be had here): the binding shared by UltraGrid and
' UltraCombo (bands matched to the source, rows, sorting, filtering, selection, activation, formulas).
Imports Infragistics.Win.CalcEngine
Imports Infragistics.Win.UltraWinCalcManager
Imports Infragistics.Win.UltraWinDataSource

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>What the control that shows a GridCore does for it (draw, edit, raise the control's events).</summary>
    Friend Interface IGridView
        ReadOnly Property EditIsDirty As Boolean
        ReadOnly Property EditText As String
        ReadOnly Property EditSelectionStart As Integer
        ReadOnly Property EditSelectionLength As Integer
        ReadOnly Property EditSelectedText As String
        Sub SetEditText(text As String)
        Sub SelectEditText(start As Integer, length As Integer)
        Sub ReplaceEditSelection(text As String)
        Sub CommitEdit()
        Sub CancelEdit()
        Sub OnAfterRowUpdate(row As UltraGridRow)
        Sub OnAfterCellUpdate(cell As UltraGridCell)
        ''' <summary>The selection is about to change from code; True cancels the change.</summary>
        Function OnBeforeSelectChange() As Boolean
        Sub OnSelectionChanged()
        Sub OnActiveChanged(oldRow As UltraGridRow)
        ''' <summary>The layout has just been matched to the source (raise InitializeLayout).</summary>
        Sub OnInitializeLayout()
        Function RowElement(row As UltraGridRow) As RowUIElement
        Function CellElement(cell As UltraGridCell) As CellUIElement
        Function BuildUIElement() As UIElement
        Property FirstRow As UltraGridRow
        Function RowsOnScreen() As List(Of UltraGridRow)
        Sub ScrollRows(action As RowScrollAction)
        Sub ScrollIntoView(row As UltraGridRow)
        ''' <summary>Rows, columns, filters or sorting changed: show them again.</summary>
        Sub RefreshView()
        ''' <summary>Values changed: draw again.</summary>
        Sub Repaint()
    End Interface

    ''' <summary>
    ''' The data side of a grid or combo: the source and member, the bands matched to the source's bands (by order:
    ''' root band, then its first child band...), the rows made for the source rows (one per data row, kept), their
    ''' sorting and filtering, the selection, the active row and cell, and the formula columns.
    ''' </summary>
    Friend Class GridCore
        Implements IGridOwner

        Friend ReadOnly View As IGridView
        Friend ReadOnly Layout As UltraGridLayout
        Friend ReadOnly Selected As New Selected
        Friend ActiveRow As UltraGridRow
        Friend ActiveCell As UltraGridCell
        Friend EditingCell As UltraGridCell
        Friend CalcManager As UltraCalcManager
        Friend DataMember As String
        ''' <summary>Bumped when the rows must be made again (source rows added or removed, sorting, binding).</summary>
        Friend Version As Integer

        Private _dataSource As Object
        Private WithEvents _source As UltraDataSource
        Private _bound As Boolean
        Private _rows As RowsCollection
        Private _computing As Boolean
        Private _binding As Boolean
        Private ReadOnly _map As New Dictionary(Of UltraDataRow, UltraGridRow)

        Friend Sub New(view As IGridView)
            Me.View = view
            Layout = New UltraGridLayout(Me)
        End Sub

        Friend Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                _source = TryCast(value, UltraDataSource)
                Unbind()
            End Set
        End Property

        Friend ReadOnly Property Source As UltraDataSource
            Get
                Return _source
            End Get
        End Property

        Private Sub Unbind()
            _bound = False
            _map.Clear()
            Selected.Rows.List.Clear()
            ActiveRow = Nothing
            ActiveCell = Nothing
            Version += 1
            View.RefreshView()
        End Sub

        ''' <summary>Matches the bands and columns to the source again and makes the rows afresh.</summary>
        Friend Sub DataBind()
            Unbind()
            EnsureBound()
        End Sub

        ''' <summary>Gives each data band a grid band (declared or new) and each data column a grid column.</summary>
        Private Sub EnsureBound() Implements IGridOwner.EnsureBound
            If _bound Then Return
            _bound = True
            If _source Is Nothing Then Return
            _binding = True
            Try
                BindBands()
            Finally
                _binding = False
            End Try
            ComputeFormulas()
            View.OnInitializeLayout()
        End Sub

        Private Sub BindBands()
            Dim dataBands As New List(Of UltraDataBand)
            Dim b As UltraDataBand = _source.Band
            While b IsNot Nothing
                dataBands.Add(b)
                b = If(b.ChildBands.Count > 0, b.ChildBands(0), Nothing)
            End While
            For i As Integer = 0 To dataBands.Count - 1
                If i >= Layout.Bands.Count Then Layout.Bands.AddAuto(New UltraGridBand(dataBands(i).Key, i - 1))
                Dim band As UltraGridBand = Layout.Bands(i)
                band.DataBand = dataBands(i)
                For Each dc As UltraDataColumn In dataBands(i).Columns
                    If Not band.Columns.Exists(dc.Key) Then band.Columns.Add(dc.Key)
                Next
            Next
        End Sub

        ''' <summary>The root rows, made again when the source's rows changed.</summary>
        Friend ReadOnly Property Rows As RowsCollection
            Get
                EnsureBound()
                If _rows Is Nothing OrElse _rows.Version <> Version Then
                    If _source Is Nothing OrElse Layout.Bands.Count = 0 Then
                        _rows = New RowsCollection(Me)
                    Else
                        _rows = MakeRows(_source.Rows, Layout.Bands(0), Nothing)
                    End If
                End If
                Return _rows
            End Get
        End Property

        Friend Function ChildRowsOf(row As UltraGridRow) As RowsCollection
            Dim index As Integer = row.Band.Index + 1
            If Not row.HasChildBand OrElse index >= Layout.Bands.Count Then Return New RowsCollection(Me)
            Return MakeRows(row.ListObject.GetChildRows(0), Layout.Bands(index), row)
        End Function

        Private Function MakeRows(dataRows As UltraDataRowsCollection, band As UltraGridBand, parent As UltraGridRow) As RowsCollection
            Dim rows As New RowsCollection(Me)
            For Each dr As UltraDataRow In dataRows
                Dim r As UltraGridRow = Nothing
                If Not _map.TryGetValue(dr, r) Then
                    r = New UltraGridRow(Me, dr)
                    _map(dr) = r
                End If
                r.Band = band
                r.ParentRow = parent
                r.ParentCollection = rows
                rows.List.Add(r)
            Next
            SortRows(rows.List, band)
            Return rows
        End Function

        ''' <summary>Stable sort by the columns whose SortIndicator is Ascending or Descending (their SortComparer if any).</summary>
        Private Shared Sub SortRows(list As List(Of UltraGridRow), band As UltraGridBand)
            Dim sorted = band.Columns.Cast(Of UltraGridColumn).Where(Function(c) c.SortIndicator = SortIndicator.Ascending OrElse c.SortIndicator = SortIndicator.Descending).ToList()
            If sorted.Count = 0 OrElse list.Count < 2 Then Return
            Dim order As New Dictionary(Of UltraGridRow, Integer)
            For i As Integer = 0 To list.Count - 1
                order(list(i)) = i
            Next
            list.Sort(Function(x, y)
                          For Each c As UltraGridColumn In sorted
                              Dim r As Integer
                              If c.SortComparer IsNot Nothing Then
                                  r = c.SortComparer.Compare(x.Cells(c), y.Cells(c))
                              Else
                                  r = FilterCondition.CompareValues(x.Cells(c).Value, y.Cells(c).Value)
                              End If
                              If r <> 0 Then Return If(c.SortIndicator = SortIndicator.Descending, -r, r)
                          Next
                          Return order(x).CompareTo(order(y))
                      End Function)
        End Sub

        ''' <summary>The rows shown, in order: rows that are not hidden and pass the filters, children of expanded rows after them.</summary>
        Friend Function DisplayRows() As List(Of UltraGridRow)
            Dim shown As New List(Of UltraGridRow)
            AddDisplayRows(Rows, shown)
            Return shown
        End Function

        Private Sub AddDisplayRows(rows As RowsCollection, shown As List(Of UltraGridRow))
            For Each r As UltraGridRow In rows.List
                If r.Hidden OrElse Not r.Band.ColumnFilters.Passes(r) Then Continue For
                shown.Add(r)
                If r.Expanded Then AddDisplayRows(r.ChildRows, shown)
            Next
        End Sub

        ''' <summary>The text of a cell: the display text of a drop-down editor's or value list's matching item, else the formatted value.</summary>
        Friend Function DisplayText(cell As UltraGridCell) As String
            Dim value As Object = cell.Value
            Dim combo As UltraCombo = TryCast(If(cell.Column.EditorComponent, cell.Column.EditorControl), UltraCombo)
            If combo IsNot Nothing Then Return combo.DisplayTextOf(value)
            Dim list As ValueList = TryCast(cell.Column.ValueList, ValueList)
            If list IsNot Nothing Then
                For Each item As ValueListItem In list.ValueListItems
                    If Object.Equals(item.DataValue, value) Then Return item.DisplayText
                Next
            End If
            Return cell.Column.FormatValue(value)
        End Function

        ''' <summary>
        ''' Selecting a row from code makes it the only selected row (every caller selects one row and reads
        ''' Selected.Rows(0) back); deselecting takes it out.
        ''' </summary>
        Friend Sub SetSelected(row As UltraGridRow, value As Boolean)
            Dim list As List(Of UltraGridRow) = Selected.Rows.List
            If value = list.Contains(row) AndAlso (Not value OrElse list.Count = 1) Then Return
            If View.OnBeforeSelectChange() Then Return
            If value Then
                list.Clear()
                list.Add(row)
            Else
                list.Remove(row)
            End If
            View.OnSelectionChanged()
        End Sub

        Friend Sub SetActiveRow(row As UltraGridRow)
            If row Is ActiveRow Then Return
            Dim old As UltraGridRow = ActiveRow
            ActiveRow = row
            If ActiveCell IsNot Nothing AndAlso ActiveCell.Row IsNot row Then ActiveCell = Nothing
            View.OnActiveChanged(old)
        End Sub

        Friend Sub SetActiveCell(cell As UltraGridCell)
            Dim old As UltraGridRow = ActiveRow
            ActiveCell = cell
            If cell IsNot Nothing Then ActiveRow = cell.Row
            View.OnActiveChanged(old)
        End Sub

        Friend Sub DisplayChanged()
            View.RefreshView()
        End Sub

        Friend Sub Repaint()
            View.Repaint()
        End Sub

        Private Sub SourceChanged(sender As Object, structural As Boolean) Handles _source.DataChanged
            If structural Then
                Version += 1
                Selected.Rows.List.RemoveAll(Function(r) r.ListObject.ParentCollection Is Nothing)
                If ActiveRow IsNot Nothing AndAlso ActiveRow.ListObject.ParentCollection Is Nothing Then
                    ActiveRow = Nothing
                    ActiveCell = Nothing
                End If
            End If
            ComputeFormulas()
            If structural Then View.RefreshView() Else View.Repaint()
        End Sub

        ''' <summary>
        ''' Writes the result of each column formula into the source column, row by row, when a CalcManager is set.
        ''' A reference [Key] reads the row's cell; an error result leaves DBNull.
        ''' </summary>
        Private Sub ComputeFormulas()
            If CalcManager Is Nothing OrElse _computing OrElse _binding OrElse _source Is Nothing OrElse Layout.BandsSerializer.Count = 0 Then Return
            Dim band As UltraGridBand = Layout.BandsSerializer(0)
            If Not band.Columns.Cast(Of UltraGridColumn).Any(Function(c) Not String.IsNullOrEmpty(c.Formula)) Then Return
            EnsureBound()
            Dim formulas = band.Columns.Cast(Of UltraGridColumn).Where(Function(c) Not String.IsNullOrEmpty(c.Formula) AndAlso c.DataColumn IsNot Nothing).ToList()
            If formulas.Count = 0 Then Return
            _computing = True
            Try
                For Each dr As UltraDataRow In _source.Rows
                    For Each c As UltraGridColumn In formulas
                        Dim row As UltraDataRow = dr
                        Dim result As Object = UltraCalcManager.EvaluateFormula(c.Formula, Function(name) row.GetCellValue(name))
                        If TypeOf result Is UltraCalcValue Then result = DBNull.Value
                        If Not Object.Equals(c.DataColumn.Convert(result), dr.GetCellValue(c.Key)) Then dr.SetCellValue(c.Key, result, False)
                    Next
                Next
            Finally
                _computing = False
            End Try
        End Sub

        Friend Sub CalcManagerSet(manager As UltraCalcManager)
            CalcManager = manager
            ComputeFormulas()
        End Sub

        Private Function BuildUIElement() As UIElement Implements IGridOwner.BuildUIElement
            Return View.BuildUIElement()
        End Function

        Private Sub LayoutChanged() Implements IGridOwner.LayoutChanged
            If Not _binding Then View.RefreshView()
        End Sub

        Private Sub SortChanged() Implements IGridOwner.SortChanged
            Version += 1
            If Not _binding Then View.RefreshView()
        End Sub

        Private Sub BandsReplaced() Implements IGridOwner.BandsReplaced
            _bound = False
            Version += 1
        End Sub

        Private Sub FilterChanged() Implements IGridOwner.FilterChanged
            If Not _binding Then View.RefreshView()
        End Sub
    End Class

End Namespace
