' Stand-in for the report renderer's engine (CrystalDecisions.CrystalReports.Engine). There is no report
' layout here: a report keeps the data sources and parameter values that the code gives it, the viewer
' shows them as text, and ExportToDisk writes them to a PDF file.
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>
    ''' A report: its tables (one data source each), its parameter values and its subreports.
    ''' </summary>
    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Public Overridable Property ResourceName As String = ""
        Public Overridable Property FullResourceName As String = ""
        Public Overridable Property NewGenerator As Boolean
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property Subreports As New Subreports

        ''' <summary>Each table of the data set becomes the source of the report table of its name.</summary>
        Public Sub SetDataSource(ByVal dataSet As DataSet)
            For Each table As DataTable In dataSet.Tables
                SetDataSource(table)
            Next
        End Sub

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            Database.Tables(dataTable.TableName).SetDataSource(dataTable)
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal value As Object)
            DataDefinition.ParameterFields(name).Value = value
        End Sub

        ''' <summary>Writes the report's title and text lines to fileName (PDF is the only format).</summary>
        Public Sub ExportToDisk(ByVal formatType As ExportFormatType, ByVal fileName As String)
            PdfReportWriter.Write(Title, TextLines(), fileName)
        End Sub

        ''' <summary>Lets go of the data sources, parameter values and subreports.</summary>
        Public Sub Close()
            Database.Tables.Clear()
            DataDefinition.ParameterFields.Clear()
            Subreports.Clear()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Close()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>The report's name: its resource name without ".rpt", else its class name.</summary>
        Friend ReadOnly Property Title As String
            Get
                If ResourceName = "" Then Return Me.GetType().Name
                Return System.IO.Path.GetFileNameWithoutExtension(ResourceName)
            End Get
        End Property

        ''' <summary>
        ''' The report as text: the parameter values ("name = value"), then for each table its name, its
        ''' column names and one line per row (cells separated by " | "), then each subreport the same way.
        ''' </summary>
        Friend Function TextLines() As List(Of String)
            Dim lines As New List(Of String)
            For Each p As ParameterFieldDefinition In DataDefinition.ParameterFields
                If p.Value IsNot Nothing Then lines.Add(p.Name & " = " & CellText(p.Value))
            Next
            For Each t As Table In Database.Tables
                If t.Data Is Nothing Then Continue For
                lines.Add("")
                lines.Add("[" & t.Name & "]")
                lines.Add(String.Join(" | ", t.Data.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
                For Each row As DataRow In t.Data.Rows
                    If row.RowState <> DataRowState.Deleted Then lines.Add(String.Join(" | ", row.ItemArray.Select(AddressOf CellText)))
                Next
            Next
            For Each subreport As ReportDocument In Subreports
                lines.Add("")
                lines.Add("== " & subreport.Title & " ==")
                lines.AddRange(subreport.TextLines())
            Next
            Return lines
        End Function

        Private Shared Function CellText(ByVal value As Object) As String
            If TypeOf value Is Byte() Then Return "(image, " & DirectCast(value, Byte()).Length & " octets)"
            Return Convert.ToString(value)
        End Function
    End Class

    ''' <summary>The base of the project's typed report classes (Rpt*.vb).</summary>
    Public Class ReportClass
        Inherits ReportDocument
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    ''' <summary>The report's tables, in the order the code first names them; a new name adds a table.</summary>
    Public Class Tables
        Inherits List(Of Table)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Table
            Get
                Dim found As Table = Me.Find(Function(t) String.Equals(t.Name, name, StringComparison.OrdinalIgnoreCase))
                If found Is Nothing Then
                    found = New Table With {.Name = name}
                    Me.Add(found)
                End If
                Return found
            End Get
        End Property
    End Class

    ''' <summary>A report table and the data table that is its source.</summary>
    Public Class Table
        Public Property Name As String
        Friend Data As DataTable

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            Data = dataTable
        End Sub
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
    End Class

    ''' <summary>The report's sections by position; a position past the end adds sections up to it.</summary>
    Public Class Sections
        Inherits List(Of Section)

        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                While Me.Count <= index
                    Me.Add(New Section)
                End While
                Return MyBase.Item(index)
            End Get
        End Property
    End Class

    ''' <summary>A section of the report layout (there is no layout here).</summary>
    Public Class Section
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    ''' <summary>The report's parameters, by position or by name; a new one is added when first named.</summary>
    Public Class ParameterFieldDefinitions
        Inherits List(Of ParameterFieldDefinition)

        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As ParameterFieldDefinition
            Get
                While Me.Count <= index
                    Me.Add(New ParameterFieldDefinition With {.Name = ""})
                End While
                Return MyBase.Item(index)
            End Get
        End Property

        Default Public Shadows ReadOnly Property Item(ByVal name As String) As ParameterFieldDefinition
            Get
                Dim found As ParameterFieldDefinition = Me.Find(Function(p) String.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase))
                If found Is Nothing Then
                    found = New ParameterFieldDefinition With {.Name = name}
                    Me.Add(found)
                End If
                Return found
            End Get
        End Property
    End Class

    ''' <summary>A report parameter and the value SetParameterValue gave it.</summary>
    Public Class ParameterFieldDefinition
        Implements IParameterField

        Public Property Name As String Implements IParameterField.Name
        Friend Value As Object
    End Class

    ''' <summary>The report's subreports by name; a new name adds an empty subreport.</summary>
    Public Class Subreports
        Inherits List(Of ReportDocument)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ReportDocument
            Get
                Dim found As ReportDocument = Me.Find(Function(r) String.Equals(r.ResourceName, name, StringComparison.OrdinalIgnoreCase))
                If found Is Nothing Then
                    found = New ReportDocument With {.ResourceName = name}
                    Me.Add(found)
                End If
                Return found
            End Get
        End Property
    End Class

End Namespace
