' Stand-in for the outside library's Infragistics.Documents.Graphics types (not to be had here): the fonts, colours,
' brushes, sizes and images that a document's text is styled and filled with, written from the project's callers.
Namespace Infragistics.Documents.Graphics

    <Flags>
    Public Enum FontStyle
        Bold = 1
        Italic = 2
        Underline = 4
    End Enum

    Public Class Font
        Public Sub New(name As String, size As Single, style As FontStyle)
            Me.Name = name
            Me.Size = size
            Me.Style = style
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property Size As Single
        Public ReadOnly Property Style As FontStyle
    End Class

    ''' <summary>A dictionary key that is equal for equal font name, size and style.</summary>
    Public Structure FontHashKey
        Private ReadOnly _name As String, _size As Single, _style As FontStyle

        Public Sub New(name As String, size As Single, style As FontStyle)
            _name = name
            _size = size
            _style = style
        End Sub
    End Structure

    Public Class Color
        Public Sub New(r As Byte, g As Byte, b As Byte)
            Me.R = r
            Me.G = g
            Me.B = b
        End Sub

        Public ReadOnly Property R As Byte
        Public ReadOnly Property G As Byte
        Public ReadOnly Property B As Byte
    End Class

    ''' <summary>What text is painted with.</summary>
    Public MustInherit Class Brush
    End Class

    Public Class SolidColorBrush
        Inherits Brush

        Public Sub New(color As Color)
            Me.Color = color
        End Sub

        Public ReadOnly Property Color As Color
    End Class

    Public NotInheritable Class Brushes
        Public Shared ReadOnly Property Black As Brush = New SolidColorBrush(New Color(0, 0, 0))
    End Class

    Public Structure Size
        Public Sub New(width As Single, height As Single)
            Me.Width = width
            Me.Height = height
        End Sub

        Public ReadOnly Property Width As Single
        Public ReadOnly Property Height As Single
    End Structure

    ''' <summary>A picture as the bytes of its file (PNG, JPEG, metafile...), with how it is to be stored.</summary>
    Public Class Image
        Public Sub New(data As Byte())
            Me.Data = data
        End Sub

        Public ReadOnly Property Data As Byte()
        Public ReadOnly Property Preferences As New ImagePreferences
    End Class

    Public Class ImagePreferences
        Public Property Compressor As ImageCompressors
    End Class

    Public Enum ImageCompressors
        None
        JPEG
    End Enum

End Namespace
