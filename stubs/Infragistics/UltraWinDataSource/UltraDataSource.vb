' Stand-in for the Infragistics UltraWinDataSource component (not to be had here): UltraDataSource and its event args.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Namespace Infragistics.Win.UltraWinDataSource

    ''' <summary>
    ''' An in-memory table of rows in bands (a root band and child bands), which grids and combos show and edit.
    ''' </summary>
    Public Class UltraDataSource
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _band As UltraDataBand
        Private ReadOnly _rows As UltraDataRowsCollection

        ''' <summary>Raised for any change of rows (structural) or cells, so that bound controls refresh.</summary>
        Friend Event DataChanged(sender As Object, structural As Boolean)

        Public Event CellDataUpdating As CellDataUpdatingEventHandler
        Public Event CellDataUpdated As CellDataUpdatedEventHandler
        Public Event RowAdded As RowAddedEventHandler
        Public Event RowDeleted As RowDeletedEventHandler

        Public Sub New()
            _band = New UltraDataBand("Band 0")
            _band.Source = Me
            _rows = New UltraDataRowsCollection(_band, Nothing)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>The root band.</summary>
        Public ReadOnly Property Band As UltraDataBand
            Get
                Return _band
            End Get
        End Property

        ''' <summary>The rows of the root band.</summary>
        Public ReadOnly Property Rows As UltraDataRowsCollection
            Get
                Return _rows
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Friend Sub NotifyChanged(structural As Boolean)
            RaiseEvent DataChanged(Me, structural)
        End Sub

        ''' <summary>Raises CellDataUpdating; returns the value to store (a handler may change it).</summary>
        Friend Function OnCellDataUpdating(row As UltraDataRow, column As UltraDataColumn, value As Object) As Object
            Dim e As New CellDataUpdatingEventArgs(row, column, value)
            RaiseEvent CellDataUpdating(Me, e)
            Return e.NewValue
        End Function

        Friend Sub OnCellDataUpdated(row As UltraDataRow, column As UltraDataColumn, value As Object)
            RaiseEvent CellDataUpdated(Me, New CellDataUpdatedEventArgs(row, column, value))
        End Sub

        Friend Sub OnRowAdded(row As UltraDataRow)
            RaiseEvent RowAdded(Me, New RowAddedEventArgs(row))
        End Sub

        Friend Sub OnRowDeleted()
            RaiseEvent RowDeleted(Me, New RowDeletedEventArgs())
        End Sub

        ''' <summary>
        ''' Writes the rows (and child rows) to the stream in this stand-in's own format: column keys, then the values of
        ''' each row by key. With includeSchema the column data types go along too.
        ''' </summary>
        Public Sub SaveAsBinary(stream As Stream, includeSchema As Boolean)
            Dim data As New ArrayList()
            data.Add(includeSchema)
            data.Add(If(includeSchema, SchemaOf(_band), Nothing))
            data.Add(_rows.ToPlain())
            Dim formatter As New BinaryFormatter()
            formatter.Serialize(stream, data)
        End Sub

        ''' <summary>Replaces the rows by those that SaveAsBinary wrote; missing columns are added when the schema is there.</summary>
        Public Sub LoadFromBinary(stream As Stream, includeSchema As Boolean)
            Dim formatter As New BinaryFormatter()
            Dim data As ArrayList = CType(formatter.Deserialize(stream), ArrayList)
            If includeSchema AndAlso data(1) IsNot Nothing Then ApplySchema(_band, CType(data(1), ArrayList))
            _rows.FromPlain(CType(data(2), ArrayList))
        End Sub

        ''' <summary>Band key, column keys and types, then child band schemas.</summary>
        Private Shared Function SchemaOf(band As UltraDataBand) As ArrayList
            Dim s As New ArrayList()
            s.Add(band.Key)
            Dim cols As New ArrayList()
            For Each c As UltraDataColumn In band.Columns
                cols.Add(New String() {c.Key, c.DataType.AssemblyQualifiedName})
            Next
            s.Add(cols)
            Dim children As New ArrayList()
            For Each b As UltraDataBand In band.ChildBands
                children.Add(SchemaOf(b))
            Next
            s.Add(children)
            Return s
        End Function

        Private Shared Sub ApplySchema(band As UltraDataBand, s As ArrayList)
            For Each c As String() In CType(s(1), ArrayList)
                If Not band.Columns.Exists(c(0)) Then
                    Dim col As New UltraDataColumn(c(0))
                    col.DataType = Type.GetType(c(1))
                    band.Columns.Add(col)
                End If
            Next
            Dim i As Integer = 0
            For Each child As ArrayList In CType(s(2), ArrayList)
                If i >= band.ChildBands.Count Then band.ChildBands.Add(New UltraDataBand(CStr(child(0))))
                ApplySchema(band.ChildBands(i), child)
                i += 1
            Next
        End Sub
    End Class

    Public Delegate Sub CellDataUpdatingEventHandler(sender As Object, e As CellDataUpdatingEventArgs)
    Public Delegate Sub CellDataUpdatedEventHandler(sender As Object, e As CellDataUpdatedEventArgs)
    Public Delegate Sub RowAddedEventHandler(sender As Object, e As RowAddedEventArgs)
    Public Delegate Sub RowDeletedEventHandler(sender As Object, e As RowDeletedEventArgs)

    ''' <summary>A cell is about to take NewValue; a handler may change NewValue.</summary>
    Public Class CellDataUpdatingEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As UltraDataRow
        Public ReadOnly Property Column As UltraDataColumn
        Public Property NewValue As Object

        Public Sub New(row As UltraDataRow, column As UltraDataColumn, newValue As Object)
            Me.Row = row
            Me.Column = column
            Me.NewValue = newValue
        End Sub
    End Class

    ''' <summary>A cell has taken NewValue.</summary>
    Public Class CellDataUpdatedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As UltraDataRow
        Public ReadOnly Property Column As UltraDataColumn
        Public ReadOnly Property NewValue As Object

        Public Sub New(row As UltraDataRow, column As UltraDataColumn, newValue As Object)
            Me.Row = row
            Me.Column = column
            Me.NewValue = newValue
        End Sub
    End Class

    Public Class RowAddedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As UltraDataRow

        Public Sub New(row As UltraDataRow)
            Me.Row = row
        End Sub
    End Class

    Public Class RowDeletedEventArgs
        Inherits EventArgs
    End Class

End Namespace
