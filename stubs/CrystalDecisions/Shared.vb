' Stand-in for the report renderer's shared types (CrystalDecisions.Shared): the export format and the
' parameter interface that the project's report classes name.
Namespace CrystalDecisions.Shared

    ''' <summary>The file formats a report exports to. The stand-in writes PDF only.</summary>
    Public Enum ExportFormatType
        PortableDocFormat = 5
    End Enum

    ''' <summary>Named only by the cached report classes' ToolboxBitmap attribute.</summary>
    Public Class ExportOptions
    End Class

    ''' <summary>A report parameter, as the report classes' Parameter_* properties return it.</summary>
    Public Interface IParameterField
        ReadOnly Property Name As String
    End Interface

End Namespace
