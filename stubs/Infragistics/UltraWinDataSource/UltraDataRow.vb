' Stand-in for the Infragistics UltraWinDataSource component (not to be had here): rows and row collections.
Namespace Infragistics.Win.UltraWinDataSource

    ''' <summary>A row of a band: its cell values by column key, and its child rows per child band.</summary>
    Public Class UltraDataRow
        Private ReadOnly _values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _children As New Dictionary(Of String, UltraDataRowsCollection)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>The collection that holds this row (Nothing once removed).</summary>
        Public Property ParentCollection As UltraDataRowsCollection
        Public Property Tag As Object

        Public Sub New()
        End Sub

        ''' <summary>A row given as pairs: column key, value, column key, value...</summary>
        Public Sub New(cellValues As Object())
            For i As Integer = 0 To cellValues.Length - 2 Step 2
                _values(CStr(cellValues(i))) = cellValues(i + 1)
            Next
        End Sub

        ''' <summary>A row with its child rows given as pairs: child band key, UltraDataRowsCollection...</summary>
        Public Sub New(cellValues As Object(), childRows As Object())
            Me.New(cellValues)
            If childRows Is Nothing Then Return
            For i As Integer = 0 To childRows.Length - 2 Step 2
                Dim rows As UltraDataRowsCollection = CType(childRows(i + 1), UltraDataRowsCollection)
                rows.ParentRow = Me
                _children(CStr(childRows(i))) = rows
            Next
        End Sub

        Public ReadOnly Property Band As UltraDataBand
            Get
                Return If(ParentCollection Is Nothing, Nothing, ParentCollection.Band)
            End Get
        End Property

        Public ReadOnly Property ParentRow As UltraDataRow
            Get
                Return If(ParentCollection Is Nothing, Nothing, ParentCollection.ParentRow)
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return If(ParentCollection Is Nothing, -1, ParentCollection.IndexOf(Me))
            End Get
        End Property

        Private ReadOnly Property Source As UltraDataSource
            Get
                Return If(Band Is Nothing, Nothing, Band.DataSource)
            End Get
        End Property

        ''' <summary>Converts the values given before the row had a band, and gives the others their column's default.</summary>
        Friend Sub Attach()
            For Each c As UltraDataColumn In Band.Columns
                If _values.ContainsKey(c.Key) Then
                    _values(c.Key) = c.Convert(_values(c.Key))
                Else
                    _values(c.Key) = c.Convert(c.DefaultValue)
                End If
            Next
            For Each rows As UltraDataRowsCollection In _children.Values
                rows.AttachAll()
            Next
        End Sub

        Private Function ColumnOf(key As String) As UltraDataColumn
            Dim c As UltraDataColumn = Band.Columns.Find(key)
            If c Is Nothing Then Throw New ArgumentException("Key not found: " & key)
            Return c
        End Function

        ''' <summary>The cell of the column with the key (reading GetCellValue, writing SetCellValue).</summary>
        Default Public Property Item(key As String) As Object
            Get
                Return GetCellValue(key)
            End Get
            Set(value As Object)
                SetCellValue(key, value)
            End Set
        End Property

        Default Public Property Item(index As Integer) As Object
            Get
                Return GetCellValue(index)
            End Get
            Set(value As Object)
                SetCellValue(index, value)
            End Set
        End Property

        Public Function GetCellValue(key As String) As Object
            Return GetCellValue(ColumnOf(key))
        End Function

        Public Function GetCellValue(index As Integer) As Object
            Return GetCellValue(Band.Columns(index))
        End Function

        Public Function GetCellValue(column As UltraDataColumn) As Object
            Dim v As Object = Nothing
            If _values.TryGetValue(column.Key, v) Then Return v
            Return column.Convert(column.DefaultValue)
        End Function

        ''' <summary>A value set by code: no events (a bound control's edit raises them, through the three-argument form).</summary>
        Public Sub SetCellValue(key As String, value As Object)
            SetCellValue(ColumnOf(key), value, False)
        End Sub

        Public Sub SetCellValue(key As String, value As Object, raiseEvents As Boolean)
            SetCellValue(ColumnOf(key), value, raiseEvents)
        End Sub

        Public Sub SetCellValue(index As Integer, value As Object)
            SetCellValue(Band.Columns(index), value, False)
        End Sub

        Public Sub SetCellValue(index As Integer, value As Object, raiseEvents As Boolean)
            SetCellValue(Band.Columns(index), value, raiseEvents)
        End Sub

        ''' <summary>Stores the value converted to the column's type; with raiseEvents, CellDataUpdating comes before, CellDataUpdated after.</summary>
        Public Sub SetCellValue(column As UltraDataColumn, value As Object, raiseEvents As Boolean)
            Dim src As UltraDataSource = Source
            If raiseEvents AndAlso src IsNot Nothing Then value = src.OnCellDataUpdating(Me, column, value)
            value = column.Convert(value)
            _values(column.Key) = value
            If src IsNot Nothing Then
                src.NotifyChanged(False)
                If raiseEvents Then src.OnCellDataUpdated(Me, column, value)
            End If
        End Sub

        Public Function GetChildRows(index As Integer) As UltraDataRowsCollection
            Return GetChildRows(Band.ChildBands(index))
        End Function

        Public Function GetChildRows(key As String) As UltraDataRowsCollection
            Return GetChildRows(Band.ChildBands(key))
        End Function

        Public Function GetChildRows(childBand As UltraDataBand) As UltraDataRowsCollection
            Dim rows As UltraDataRowsCollection = Nothing
            If Not _children.TryGetValue(childBand.Key, rows) Then
                rows = New UltraDataRowsCollection(childBand, Me)
                _children(childBand.Key) = rows
            ElseIf rows.Band Is Nothing Then
                rows.Band = childBand
                rows.AttachAll()
            End If
            Return rows
        End Function

        ''' <summary>Values by column key and child rows, for SaveAsBinary.</summary>
        Friend Function ToPlain() As ArrayList
            Dim cells As New ArrayList()
            For Each kv As KeyValuePair(Of String, Object) In _values
                cells.Add(kv.Key)
                cells.Add(kv.Value)
            Next
            Dim children As New ArrayList()
            For Each b As UltraDataBand In Band.ChildBands
                children.Add(b.Key)
                children.Add(GetChildRows(b).ToPlain())
            Next
            Dim plain As New ArrayList()
            plain.Add(cells)
            plain.Add(children)
            Return plain
        End Function

        Friend Sub FromPlain(plain As ArrayList)
            Dim cells As ArrayList = CType(plain(0), ArrayList)
            For i As Integer = 0 To cells.Count - 2 Step 2
                If Band.Columns.Exists(CStr(cells(i))) Then _values(CStr(cells(i))) = cells(i + 1)
            Next
            Attach()
            Dim children As ArrayList = CType(plain(1), ArrayList)
            For i As Integer = 0 To children.Count - 2 Step 2
                GetChildRows(CStr(children(i))).FromPlain(CType(children(i + 1), ArrayList))
            Next
        End Sub
    End Class

    ''' <summary>The rows of a band, at the root or under a parent row.</summary>
    Public Class UltraDataRowsCollection
        Implements IEnumerable

        Private ReadOnly _list As New List(Of UltraDataRow)

        Public Property Band As UltraDataBand
        Public Property ParentRow As UltraDataRow

        Friend Sub New(band As UltraDataBand, parentRow As UltraDataRow)
            Me.Band = band
            Me.ParentRow = parentRow
        End Sub

        ''' <summary>Rows given before their band is known (designer sample child rows).</summary>
        Public Sub New(rows As UltraDataRow(), parentRow As UltraDataRow)
            Me.ParentRow = parentRow
            For Each r As UltraDataRow In rows
                r.ParentCollection = Me
                _list.Add(r)
            Next
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraDataRow
            Get
                Return _list(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Public Function IndexOf(row As UltraDataRow) As Integer
            Return _list.IndexOf(row)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.ToArray().GetEnumerator()
        End Function

        Private ReadOnly Property Source As UltraDataSource
            Get
                Return If(Band Is Nothing, Nothing, Band.DataSource)
            End Get
        End Property

        Friend Sub AttachAll()
            If Band Is Nothing Then Return
            For Each r As UltraDataRow In _list
                r.Attach()
            Next
        End Sub

        ''' <summary>Puts the row at index, gives it the values in column order (a Nothing value leaves the column's default), then raises RowAdded if asked.</summary>
        Private Function InsertRow(index As Integer, row As UltraDataRow, values As Object(), raiseEvents As Boolean) As UltraDataRow
            row.ParentCollection = Me
            _list.Insert(index, row)
            row.Attach()
            If values IsNot Nothing Then
                For i As Integer = 0 To Math.Min(values.Length, Band.Columns.Count) - 1
                    If values(i) IsNot Nothing Then row.SetCellValue(Band.Columns(i), values(i), False)
                Next
            End If
            Dim src As UltraDataSource = Source
            If src IsNot Nothing Then
                src.NotifyChanged(True)
                If raiseEvents Then src.OnRowAdded(row)
            End If
            Return row
        End Function

        Public Function Add() As UltraDataRow
            Return InsertRow(_list.Count, New UltraDataRow(), Nothing, True)
        End Function

        Public Function Add(ParamArray values As Object()) As UltraDataRow
            Return InsertRow(_list.Count, New UltraDataRow(), values, True)
        End Function

        ''' <summary>
        ''' Add(False, v1, v2...) and Add(True): a Boolean first argument says whether RowAdded is raised; any other
        ''' first argument, Nothing included, is the first cell. One array after the Boolean holds the cells.
        ''' </summary>
        Public Function Add(Of T)(first As T, ParamArray values As Object()) As UltraDataRow
            If GetType(T) IsNot GetType(Boolean) Then Return Add(New Object() {first}.Concat(values).ToArray())
            If values.Length = 1 AndAlso TypeOf values(0) Is Object() Then values = CType(values(0), Object())
            Return InsertRow(_list.Count, New UltraDataRow(), values, CBool(CObj(first)))
        End Function

        Public Function Insert(index As Integer, ParamArray values As Object()) As UltraDataRow
            Return InsertRow(index, New UltraDataRow(), values, True)
        End Function

        Public Function Insert(index As Integer, raiseEvents As Boolean, ParamArray values As Object()) As UltraDataRow
            Return InsertRow(index, New UltraDataRow(), values, raiseEvents)
        End Function

        ''' <summary>Designer sample rows.</summary>
        Public Sub AddRange(rows As Object())
            For Each r As UltraDataRow In rows
                InsertRow(_list.Count, r, Nothing, False)
            Next
        End Sub

        Public Sub Remove(row As UltraDataRow)
            RemoveAt(_list.IndexOf(row), True)
        End Sub

        Public Sub Remove(row As UltraDataRow, raiseEvents As Boolean)
            RemoveAt(_list.IndexOf(row), raiseEvents)
        End Sub

        Public Sub RemoveAt(index As Integer)
            RemoveAt(index, True)
        End Sub

        ''' <summary>Takes the row out, then raises RowDeleted if asked.</summary>
        Public Sub RemoveAt(index As Integer, raiseEvents As Boolean)
            Dim row As UltraDataRow = _list(index)
            _list.RemoveAt(index)
            row.ParentCollection = Nothing
            Dim src As UltraDataSource = Source
            If src IsNot Nothing Then
                src.NotifyChanged(True)
                If raiseEvents Then src.OnRowDeleted()
            End If
        End Sub

        Public Sub Clear()
            For Each r As UltraDataRow In _list
                r.ParentCollection = Nothing
            Next
            _list.Clear()
            If Source IsNot Nothing Then Source.NotifyChanged(True)
        End Sub

        Friend Function ToPlain() As ArrayList
            Dim plain As New ArrayList()
            For Each r As UltraDataRow In _list
                plain.Add(r.ToPlain())
            Next
            Return plain
        End Function

        Friend Sub FromPlain(plain As ArrayList)
            Clear()
            For Each p As ArrayList In plain
                Dim r As New UltraDataRow()
                r.ParentCollection = Me
                _list.Add(r)
                r.FromPlain(p)
            Next
            If Source IsNot Nothing Then Source.NotifyChanged(True)
        End Sub
    End Class

End Namespace
