' Stand-in for the outside library's Infragistics.Documents.Report, Report.Text and Utils types (not to be had here):
' the interfaces of a report's containers and text elements, text styles and patterns, and unit conversion, written
' from the project's callers.
Namespace Infragistics.Documents.Report

    Public Enum TextAlignment
        Left
        Center
        Right
        Justify
    End Enum

    ''' <summary>The indents of a paragraph, in points.</summary>
    Public Class Indents
        Public Property First As Single
        Public Property Left As Single
        Public Property Right As Single
    End Class

    ''' <summary>The space around an element, in points.</summary>
    Public Class Margins
        Public Property All As Single
    End Class

    ''' <summary>Something that text elements can be added to.</summary>
    Public Interface IContainer
        Function AddText() As Text.IText
    End Interface

End Namespace

Namespace Infragistics.Documents.Report.Text

    ''' <summary>A text element: pieces of styled text and pictures, with its paragraph settings.</summary>
    Public Interface IText
        Property Alignment As TextAlignment
        ReadOnly Property Indents As Indents
        ReadOnly Property Margins As Margins
        ''' <summary>The space between lines, in points.</summary>
        Property Interval As Single
        Sub AddContent(text As String, style As Style)
        Sub AddContent(image As Infragistics.Documents.Graphics.Image, size As Infragistics.Documents.Graphics.Size)
    End Interface

    Public Class Style
        Public Sub New(font As Infragistics.Documents.Graphics.Font, brush As Infragistics.Documents.Graphics.Brush)
            Me.Font = font
            Me.Brush = brush
        End Sub

        Public ReadOnly Property Font As Infragistics.Documents.Graphics.Font
        Public ReadOnly Property Brush As Infragistics.Documents.Graphics.Brush
    End Class

    ''' <summary>A dictionary key that is equal for the same font and brush objects.</summary>
    Public Structure ShortStyleHashKey
        Private ReadOnly _font As Infragistics.Documents.Graphics.Font, _brush As Infragistics.Documents.Graphics.Brush

        Public Sub New(font As Infragistics.Documents.Graphics.Font, brush As Infragistics.Documents.Graphics.Brush)
            _font = font
            _brush = brush
        End Sub
    End Structure

    ''' <summary>Settings given to text elements: <see cref="Apply"/> copies them onto one.</summary>
    Public Class TextPattern
        Public ReadOnly Property Margins As New Margins
        Public Property Interval As Single

        Public Sub Apply(text As IText)
            text.Margins.All = Margins.All
            text.Interval = Interval
        End Sub
    End Class

End Namespace

Namespace Infragistics.Documents.Utils

    Public NotInheritable Class Converter
        ''' <summary>A twip is a twentieth of a point.</summary>
        Public Shared Function TwipsToPoints(twips As Integer) As Single
            Return twips / 20.0F
        End Function
    End Class

End Namespace
