' Stand-in for the Infragistics UltraWinDataSource component (not to be had here): bands and columns.
Namespace Infragistics.Win.UltraWinDataSource

    ''' <summary>A level of the data: its columns and its child bands.</summary>
    Public Class UltraDataBand
        Public Property Key As String
        Public ReadOnly Property Columns As UltraDataColumnsCollection
        Public ReadOnly Property ChildBands As UltraDataBandsCollection

        ''' <summary>The band that holds this one as a child band (Nothing for the root band).</summary>
        Public Property ParentBand As UltraDataBand

        ''' <summary>Set on the root band; child bands find it through their parent.</summary>
        Friend WriteOnly Property Source As UltraDataSource
            Set(value As UltraDataSource)
                _source = value
            End Set
        End Property
        Private _source As UltraDataSource

        Friend ReadOnly Property DataSource As UltraDataSource
            Get
                If _source IsNot Nothing OrElse ParentBand Is Nothing Then Return _source
                Return ParentBand.DataSource
            End Get
        End Property

        Public Sub New(key As String)
            Me.Key = key
            Columns = New UltraDataColumnsCollection(Me)
            ChildBands = New UltraDataBandsCollection(Me)
        End Sub
    End Class

    ''' <summary>A column: its key, the type its values take and the value new rows get (DBNull unless set).</summary>
    Public Class UltraDataColumn
        Public Property Key As String
        Public Property DataType As Type = GetType(String)
        Public Property DefaultValue As Object = DBNull.Value
        Public Property Band As UltraDataBand

        Public Sub New(key As String)
            Me.Key = key
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return If(Band Is Nothing, -1, Band.Columns.IndexOf(Me))
            End Get
        End Property

        ''' <summary>The value converted to DataType (Nothing and DBNull stay).</summary>
        Friend Function Convert(value As Object) As Object
            If value Is Nothing OrElse value Is DBNull.Value OrElse DataType Is Nothing OrElse DataType Is GetType(Object) _
               OrElse DataType.IsInstanceOfType(value) Then Return value
            If DataType Is GetType(String) Then Return System.Convert.ToString(value)
            If TypeOf value Is String AndAlso CStr(value) = "" AndAlso DataType.IsValueType Then Return DBNull.Value
            Return System.Convert.ChangeType(value, DataType)
        End Function
    End Class

    ''' <summary>The columns of a band, by index or key (keys ignore case).</summary>
    Public Class UltraDataColumnsCollection
        Inherits CollectionBase

        Private ReadOnly _band As UltraDataBand

        Friend Sub New(band As UltraDataBand)
            _band = band
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraDataColumn
            Get
                Return CType(List(index), UltraDataColumn)
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As UltraDataColumn
            Get
                Dim c As UltraDataColumn = Find(key)
                If c Is Nothing Then Throw New ArgumentException("Key not found: " & key)
                Return c
            End Get
        End Property

        Friend Function Find(key As String) As UltraDataColumn
            For Each c As UltraDataColumn In List
                If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Public Function Exists(key As String) As Boolean
            Return Find(key) IsNot Nothing
        End Function

        Public Function IndexOf(column As UltraDataColumn) As Integer
            Return List.IndexOf(column)
        End Function

        ''' <summary>
        ''' A key that is already in the band is added again here, unlike Infragistics, whose keyed
        ''' collections throw an ArgumentException on a duplicate key; lookups by key then find only
        ''' the first column with it.
        ''' </summary>
        Public Function Add(column As UltraDataColumn) As UltraDataColumn
            column.Band = _band
            List.Add(column)
            Return column
        End Function

        Public Function Add(key As String) As UltraDataColumn
            Return Add(New UltraDataColumn(key))
        End Function

        Public Function Add(key As String, dataType As Type) As UltraDataColumn
            Dim c As New UltraDataColumn(key)
            c.DataType = dataType
            Return Add(c)
        End Function

        Public Sub AddRange(columns As Object())
            For Each c As UltraDataColumn In columns
                Add(c)
            Next
        End Sub
    End Class

    ''' <summary>The child bands of a band.</summary>
    Public Class UltraDataBandsCollection
        Inherits CollectionBase

        Private ReadOnly _parent As UltraDataBand

        Friend Sub New(parent As UltraDataBand)
            _parent = parent
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraDataBand
            Get
                Return CType(List(index), UltraDataBand)
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As UltraDataBand
            Get
                For Each b As UltraDataBand In List
                    If String.Equals(b.Key, key, StringComparison.OrdinalIgnoreCase) Then Return b
                Next
                Throw New ArgumentException("Key not found: " & key)
            End Get
        End Property

        ''' <summary>
        ''' A band key that is already among the child bands is added again here, unlike
        ''' Infragistics, whose keyed collections throw an ArgumentException on a duplicate key; the
        ''' key indexer then finds only the first band with it.
        ''' </summary>
        Public Function Add(band As UltraDataBand) As UltraDataBand
            band.ParentBand = _parent
            List.Add(band)
            Return band
        End Function

        Public Sub AddRange(bands As Object())
            For Each b As UltraDataBand In bands
                Add(b)
            Next
        End Sub
    End Class

End Namespace
