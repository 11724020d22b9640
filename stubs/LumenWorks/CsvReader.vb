' Stands in for LumenWorks.Framework.IO.Csv (a CSV reader): hands on to Microsoft.VisualBasic.FileIO.TextFieldParser.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Namespace LumenWorks.Framework.IO.Csv

    ''' <summary>What a record's field past its last one reads as.</summary>
    Public Enum MissingFieldAction
        ParseError
        ReplaceByEmpty
    End Enum

    ''' <summary>
    ''' Reads delimited records one at a time, fields found by their header's name. Quoted fields may hold the
    ''' delimiter, doubled quotes and line breaks; blank lines are skipped.
    ''' </summary>
    Public Class CsvReader
        Implements IDisposable

        Private ReadOnly parser As TextFieldParser
        Private ReadOnly headers As String() = {}
        Private fields As String() = {}

        Public Property MissingFieldAction As MissingFieldAction = MissingFieldAction.ParseError

        Public Sub New(reader As TextReader, hasHeaders As Boolean, delimiter As Char)
            parser = New TextFieldParser(reader) With {.TextFieldType = FieldType.Delimited, .HasFieldsEnclosedInQuotes = True}
            parser.SetDelimiters(delimiter)
            If hasHeaders AndAlso Not parser.EndOfData Then headers = parser.ReadFields()
        End Sub

        ''' <summary>Moves to the next record; False at the end of the data.</summary>
        Public Function ReadNextRecord() As Boolean
            If parser.EndOfData Then Return False
            fields = parser.ReadFields()
            Return True
        End Function

        ''' <summary>The current record's field under the header <paramref name="field"/>.</summary>
        Default Public ReadOnly Property Item(field As String) As String
            Get
                Dim i As Integer = Array.IndexOf(headers, field)
                If i < 0 Then Throw New ArgumentException("No column named " & field, NameOf(field))
                If i < fields.Length Then Return fields(i)
                If MissingFieldAction = MissingFieldAction.ReplaceByEmpty Then Return ""
                Throw New MalformedLineException("Record " & parser.LineNumber & " has no field " & field)
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            parser.Dispose()
        End Sub
    End Class

End Namespace
