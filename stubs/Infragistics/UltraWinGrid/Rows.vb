' Stand-in for the Infragistics UltraWinGrid control (not to be had here): rows, cells, selection, scroll region and
' the UI elements that stand for them.
Imports Infragistics.Win.UltraWinDataSource

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>A row of a grid or combo: it shows a row of the bound data source.</summary>
    Public Class UltraGridRow
        Friend ReadOnly Core As GridCore
        Private _cells As CellsCollection
        Private _hidden As Boolean
        Private _childRows As RowsCollection
        Private _appearance As AppearanceBase

        ''' <summary>The data row shown.</summary>
        Public ReadOnly Property ListObject As UltraDataRow
        Public Property Band As UltraGridBand
        Public Property ParentRow As UltraGridRow
        Friend ParentCollection As RowsCollection
        Public Property Activation As Activation
        Public Property Tag As Object

        Friend Sub New(core As GridCore, dataRow As UltraDataRow)
            Me.Core = core
            ListObject = dataRow
        End Sub

        Public ReadOnly Property Cells As CellsCollection
            Get
                If _cells Is Nothing Then _cells = New CellsCollection(Me)
                Return _cells
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return If(ParentCollection Is Nothing, -1, ParentCollection.IndexOf(Me))
            End Get
        End Property

        Public Property Appearance As AppearanceBase
            Get
                If _appearance Is Nothing Then Me.Appearance = New Infragistics.Win.Appearance()
                Return _appearance
            End Get
            Set(value As AppearanceBase)
                If _appearance IsNot Nothing Then RemoveHandler _appearance.Changed, AddressOf AppearanceChanged
                _appearance = value
                If value IsNot Nothing Then AddHandler value.Changed, AddressOf AppearanceChanged
                Core.Repaint()
            End Set
        End Property

        Private Sub AppearanceChanged(sender As Object, e As EventArgs)
            Core.Repaint()
        End Sub

        Friend ReadOnly Property HasAppearance As Boolean
            Get
                Return _appearance IsNot Nothing
            End Get
        End Property

        Public Property Hidden As Boolean
            Get
                Return _hidden
            End Get
            Set(value As Boolean)
                _hidden = value
                Core.DisplayChanged()
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return Core.Selected.Rows.Contains(Me)
            End Get
            Set(value As Boolean)
                Core.SetSelected(Me, value)
            End Set
        End Property

        Public Property Activated As Boolean
            Get
                Return Core.ActiveRow Is Me
            End Get
            Set(value As Boolean)
                If value Then Activate() Else If Core.ActiveRow Is Me Then Core.SetActiveRow(Nothing)
            End Set
        End Property

        Public Sub Activate()
            Core.SetActiveRow(Me)
        End Sub

        ''' <summary>True while a cell of the row holds an edit not yet written to the source.</summary>
        Public ReadOnly Property DataChanged As Boolean
            Get
                Return Core.EditingCell IsNot Nothing AndAlso Core.EditingCell.Row Is Me AndAlso Core.View.EditIsDirty
            End Get
        End Property

        ''' <summary>Writes a pending cell edit of the row to the source.</summary>
        Public Function Update() As Boolean
            ' Update always returns True in this stub, whereas the Infragistics row's Update
            ' returns False when the update does not go through.
            If Core.EditingCell IsNot Nothing AndAlso Core.EditingCell.Row Is Me Then Core.View.CommitEdit()
            Core.View.OnAfterRowUpdate(Me)
            Return True
        End Function

        ''' <summary>Removes the data row from the source (after a confirmation when displayPrompt).</summary>
        Public Function Delete(displayPrompt As Boolean) As Boolean
            If ListObject Is Nothing OrElse ListObject.ParentCollection Is Nothing Then Return False
            If displayPrompt AndAlso MessageBox.Show("Supprimer la rangée sélectionnée ?", "", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Return False
            Core.SetSelected(Me, False)
            ListObject.ParentCollection.Remove(ListObject)
            Return True
        End Function

        Public Function Delete() As Boolean
            Return Delete(True)
        End Function

        ''' <summary>Whether the child rows show (rows of a band with child bands).</summary>
        Public Property Expanded As Boolean

        ''' <summary>The rows of the first child band.</summary>
        Public ReadOnly Property ChildRows As RowsCollection
            Get
                If _childRows Is Nothing OrElse _childRows.Version <> Core.Version Then _childRows = Core.ChildRowsOf(Me)
                Return _childRows
            End Get
        End Property

        Public ReadOnly Property HasChildBand As Boolean
            Get
                Return ListObject IsNot Nothing AndAlso ListObject.Band IsNot Nothing AndAlso ListObject.Band.ChildBands.Count > 0
            End Get
        End Property

        ''' <summary>The row's element: its rectangle on screen (empty when it is not shown).</summary>
        Public Function GetUIElement() As RowUIElement
            Return Core.View.RowElement(Me)
        End Function

        ''' <summary>Nesting level (0 for a root row).</summary>
        Friend ReadOnly Property Level As Integer
            Get
                Return If(ParentRow Is Nothing, 0, ParentRow.Level + 1)
            End Get
        End Property
    End Class

    ''' <summary>A cell: the value of a column in a row, read from and written to the data source.</summary>
    Public Class UltraGridCell
        Private _unbound As Object
        Private _appearance As AppearanceBase
        Private _activation As Activation?

        Public ReadOnly Property Row As UltraGridRow
        Public ReadOnly Property Column As UltraGridColumn
        Public Property Hidden As Boolean
        Public Property Tag As Object
        ''' <summary>The value when the edit began (the current value when no edit is under way).</summary>
        Friend Original As Object
        Friend HasOriginal As Boolean

        Friend Sub New(row As UltraGridRow, column As UltraGridColumn)
            Me.Row = row
            Me.Column = column
        End Sub

        Private ReadOnly Property Core As GridCore
            Get
                Return Row.Core
            End Get
        End Property

        Private ReadOnly Property Bound As Boolean
            Get
                Return Row.ListObject IsNot Nothing AndAlso Row.ListObject.Band IsNot Nothing AndAlso Row.ListObject.Band.Columns.Exists(Column.Key)
            End Get
        End Property

        ''' <summary>The value of the source cell; setting it writes the source (its events follow) and raises AfterCellUpdate.</summary>
        Public Property Value As Object
            Get
                If Bound Then Return Row.ListObject.GetCellValue(Column.Key)
                Return _unbound
            End Get
            Set(value As Object)
                If Bound Then Row.ListObject.SetCellValue(Column.Key, value, True) Else _unbound = value
                If IsInEditMode Then Core.View.SetEditText(Column.FormatValue(Me.Value))
                Core.Repaint()
                Core.View.OnAfterCellUpdate(Me)
            End Set
        End Property

        ''' <summary>Sets the value from an edit (text or value), converting it to the column's type; an emptied cell gives DBNull.</summary>
        Friend Sub SetFromEditor(edited As Object)
            If TypeOf edited Is String AndAlso CStr(edited) = "" Then edited = DBNull.Value
            If TypeOf edited Is String AndAlso Column.DataType IsNot GetType(String) AndAlso Column.DataType IsNot GetType(Object) Then
                edited = Convert.ChangeType(edited, Column.DataType, If(Column.FormatInfo, Globalization.CultureInfo.CurrentCulture))
            End If
            If Not Object.Equals(edited, Value) Then Value = edited
        End Sub

        ''' <summary>The text shown: the editor's text in edit mode, the combo's display text, else the formatted value.</summary>
        Public ReadOnly Property Text As String
            Get
                If IsInEditMode Then Return Core.View.EditText
                Return Core.DisplayText(Me)
            End Get
        End Property

        Public ReadOnly Property OriginalValue As Object
            Get
                Return If(HasOriginal, Original, Value)
            End Get
        End Property

        ''' <summary>Throws away the edit under way (or puts back the value the edit began with).</summary>
        Public Sub CancelUpdate()
            If IsInEditMode Then
                Core.View.CancelEdit()
            ElseIf HasOriginal AndAlso Not Object.Equals(Original, Value) Then
                Value = Original
            End If
            HasOriginal = False
        End Sub

        Public ReadOnly Property IsInEditMode As Boolean
            Get
                Return Core.EditingCell Is Me
            End Get
        End Property

        ''' <summary>True once the row has left its source.</summary>
        Public ReadOnly Property Disposed As Boolean
            Get
                Return Row.ListObject IsNot Nothing AndAlso Row.ListObject.ParentCollection Is Nothing
            End Get
        End Property

        Public Property Appearance As AppearanceBase
            Get
                If _appearance Is Nothing Then Me.Appearance = New Infragistics.Win.Appearance()
                Return _appearance
            End Get
            Set(value As AppearanceBase)
                If _appearance IsNot Nothing Then RemoveHandler _appearance.Changed, AddressOf AppearanceChanged
                _appearance = value
                If value IsNot Nothing Then AddHandler value.Changed, AddressOf AppearanceChanged
                Core.Repaint()
            End Set
        End Property

        Private Sub AppearanceChanged(sender As Object, e As EventArgs)
            Core.Repaint()
        End Sub

        Friend ReadOnly Property HasAppearance As Boolean
            Get
                Return _appearance IsNot Nothing
            End Get
        End Property

        ''' <summary>The cell's own activation, else the row's when it is stricter, else the column's.</summary>
        Public Property Activation As Activation
            Get
                If _activation.HasValue Then Return _activation.Value
                Return CType(Math.Max(CInt(Row.Activation), CInt(Column.CellActivation)), Activation)
            End Get
            Set(value As Activation)
                _activation = value
            End Set
        End Property

        Public Sub Activate()
            Core.SetActiveCell(Me)
        End Sub

        Public Sub SelectAll()
            Core.View.SelectEditText(0, -1)
        End Sub

        Public Property SelStart As Integer
            Get
                Return Core.View.EditSelectionStart
            End Get
            Set(value As Integer)
                Core.View.SelectEditText(value, 0)
            End Set
        End Property

        Public Property SelLength As Integer
            Get
                Return Core.View.EditSelectionLength
            End Get
            Set(value As Integer)
                Core.View.SelectEditText(Core.View.EditSelectionStart, value)
            End Set
        End Property

        Public Property SelText As String
            Get
                Return Core.View.EditSelectedText
            End Get
            Set(value As String)
                Core.View.ReplaceEditSelection(value)
            End Set
        End Property

        Public Function GetUIElement() As CellUIElement
            Return Core.View.CellElement(Me)
        End Function
    End Class

    ''' <summary>The cells of a row, by column key, index or column.</summary>
    Public Class CellsCollection
        Implements IEnumerable

        Private ReadOnly _row As UltraGridRow
        Private ReadOnly _cells As New Dictionary(Of UltraGridColumn, UltraGridCell)

        Friend Sub New(row As UltraGridRow)
            _row = row
        End Sub

        Default Public ReadOnly Property Item(column As UltraGridColumn) As UltraGridCell
            Get
                Dim c As UltraGridCell = Nothing
                If Not _cells.TryGetValue(column, c) Then
                    c = New UltraGridCell(_row, column)
                    _cells(column) = c
                End If
                Return c
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As UltraGridCell
            Get
                Return Item(_row.Band.Columns(key))
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraGridCell
            Get
                Return Item(_row.Band.Columns(index))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _row.Band.Columns.Count
            End Get
        End Property

        Public Function Exists(key As String) As Boolean
            Return _row.Band.Columns.Exists(key)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim all As New List(Of UltraGridCell)
            For Each col As UltraGridColumn In _row.Band.Columns
                all.Add(Item(col))
            Next
            Return all.GetEnumerator()
        End Function
    End Class

    ''' <summary>The rows of a band, at the root or under a parent row, in sorted order.</summary>
    Public Class RowsCollection
        Implements IEnumerable

        Friend ReadOnly List As New List(Of UltraGridRow)
        Private ReadOnly _core As GridCore
        Friend Version As Integer

        Friend Sub New(core As GridCore)
            _core = core
            Version = core.Version
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                Return List(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function IndexOf(row As UltraGridRow) As Integer
            Return List.IndexOf(row)
        End Function

        ''' <summary>The rows that pass the band's column filters.</summary>
        Public Function GetFilteredInNonGroupByRows() As UltraGridRow()
            Return List.Where(Function(r) r.Band Is Nothing OrElse r.Band.ColumnFilters.Passes(r)).ToArray()
        End Function

        ''' <summary>Moves a row to another position (of this collection only; the source keeps its order).</summary>
        Public Sub Move(row As UltraGridRow, newIndex As Integer, skipRefresh As Boolean)
            ' skipRefresh is ignored here, and the display is refreshed on every move, whereas in
            ' Infragistics passing True for skipRefresh leaves the display unrefreshed.
            List.Remove(row)
            List.Insert(Math.Min(newIndex, List.Count), row)
            _core.DisplayChanged()
        End Sub

        Public Function GetEnumerator() As RowEnumerator
            Return New RowEnumerator(List.ToArray())
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>Walks a copy of a rows collection.</summary>
    Public Class RowEnumerator
        Implements IEnumerator

        Private ReadOnly _rows As UltraGridRow()
        Private _pos As Integer = -1

        Friend Sub New(rows As UltraGridRow())
            _rows = rows
        End Sub

        Public ReadOnly Property Current As UltraGridRow
            Get
                Return _rows(_pos)
            End Get
        End Property

        Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _pos += 1
            Return _pos < _rows.Length
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            _pos = -1
        End Sub
    End Class

    ''' <summary>What is selected in a grid: rows.</summary>
    Public Class Selected
        Public ReadOnly Property Rows As New SelectedRowsCollection
    End Class

    ''' <summary>The selected rows, in the order of selection.</summary>
    Public Class SelectedRowsCollection
        Implements IEnumerable

        Friend ReadOnly List As New List(Of UltraGridRow)

        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                Return List(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function Contains(row As UltraGridRow) As Boolean
            Return List.Contains(row)
        End Function

        ''' <summary>A copy of the selected rows, to walk while rows are deleted.</summary>
        Public ReadOnly Property All As Object()
            Get
                Return List.ToArray()
            End Get
        End Property

        Public Function GetEnumerator() As RowEnumerator
            Return New RowEnumerator(List.ToArray())
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>The scrolling area of the rows: first row shown, rows on screen, scrolling.</summary>
    Public Class RowScrollRegion
        Private ReadOnly _core As GridCore

        Friend Sub New(core As GridCore)
            _core = core
        End Sub

        Public Property FirstRow As UltraGridRow
            Get
                Return _core.View.FirstRow
            End Get
            Set(value As UltraGridRow)
                _core.View.FirstRow = value
            End Set
        End Property

        Public ReadOnly Property VisibleRows As VisibleRowsCollection
            Get
                Return New VisibleRowsCollection(_core.View.RowsOnScreen())
            End Get
        End Property

        Public Sub Scroll(action As RowScrollAction)
            _core.View.ScrollRows(action)
        End Sub

        Public Sub ScrollRowIntoView(row As UltraGridRow)
            _core.View.ScrollIntoView(row)
        End Sub
    End Class

    Public Class VisibleRowsCollection
        Implements IEnumerable

        Private ReadOnly _rows As List(Of VisibleRow)

        Friend Sub New(rows As IEnumerable(Of UltraGridRow))
            _rows = rows.Select(Function(r) New VisibleRow(r)).ToList()
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As VisibleRow
            Get
                Return _rows(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _rows.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _rows.GetEnumerator()
        End Function
    End Class

    Public Class VisibleRow
        Public ReadOnly Property Row As UltraGridRow

        Friend Sub New(row As UltraGridRow)
            Me.Row = row
        End Sub
    End Class

    ''' <summary>The element of a row on screen (context: the row).</summary>
    Public Class RowUIElement
        Inherits UIElement

        Public Sub New(parent As UIElement, row As UltraGridRow)
            MyBase.New(parent)
            PrimaryContext = row
        End Sub
    End Class

    ''' <summary>The element of a cell (context: the cell).</summary>
    Public Class CellUIElementBase
        Inherits UIElement

        Public Sub New(parent As UIElement, cell As UltraGridCell)
            MyBase.New(parent)
            PrimaryContext = cell
        End Sub

        Public ReadOnly Property Cell As UltraGridCell
            Get
                Return CType(PrimaryContext, UltraGridCell)
            End Get
        End Property
    End Class

    Public Class CellUIElement
        Inherits CellUIElementBase

        Public Sub New(parent As UIElement, cell As UltraGridCell)
            MyBase.New(parent, cell)
        End Sub
    End Class

End Namespace
