Imports System.Collections.Generic
Imports Infragistics.Documents.Report.Tables
Imports Infragistics.Documents.Internal.Report.Conversion
Imports Infragistics.Documents.Report.Text

''' <summary>
''' Receives the reader's parse events during Read and appends text and pictures to the container
''' given to Load. The font, brush and style caches live as long as the converter.
''' </summary>
Public Class RTFConverter
    Implements Infragistics.Documents.RTF.ICallback

    ' VG [BR34133] convert RTF file to document
    Private _reader As Infragistics.Documents.RTF.Reader

    ''' <summary>
    ''' Assigned before the reader is built, because every callback adds to it while Read is
    ''' running.
    ''' </summary>
    Private _container As Infragistics.Documents.Report.IContainer

    ''' <summary>
    ''' Created on the first char, break or image and then reused. It is never cleared, so all later
    ''' content lands in this one text element, even across further Load calls.
    ''' </summary>
    Private _text As Infragistics.Documents.Report.Text.IText

    Private _textPattern As Infragistics.Documents.Report.Text.TextPattern

    ''' <summary>
    ''' Set only by UpdateCharacter, so it stays Nothing until the reader reports a changed state.
    ''' </summary>
    Private _style As Infragistics.Documents.Report.Text.Style


    ' cache of already used brushes, each brush shall be created only once
    Private _brushHash As New Dictionary(Of Integer, Infragistics.Documents.Graphics.Brush)(25)

    ' cache of already used fonts, easech font shall be created only ones
    Private _fontHash As New Dictionary(Of Infragistics.Documents.Graphics.FontHashKey, Infragistics.Documents.Graphics.Font)(25)

    ''' <summary>
    ''' Keyed on the font and brush pair. Both come from their own caches, so equal formatting
    ''' resolves to the same style object.
    ''' </summary>
    Private _styleHash As New Dictionary(Of Infragistics.Documents.Report.Text.ShortStyleHashKey, Infragistics.Documents.Report.Text.Style)(25)
    ' VG [BR34133]



    Public Sub New()
        ' Applied to every text element this converter creates: 5 point margins on all sides and
        ' an interval of 2.
        _textPattern = New Infragistics.Documents.Report.Text.TextPattern()
        _textPattern.Margins.All = 5.0F
        _textPattern.Interval = 2.0F
    End Sub

    Public Sub Load(ByVal container As Infragistics.Documents.Report.IContainer, _
            ByVal stream As System.IO.FileStream)
        _container = container

        ' VG [BR34133] convert RTF file to document
        _reader = New Infragistics.Documents.RTF.Reader(stream, Me)

        ' read content
        _reader.Read()
    End Sub

    Public Sub OnStart() Implements Infragistics.Documents.RTF.ICallback.OnStart
    End Sub

    Public Sub OnEnd() Implements Infragistics.Documents.RTF.ICallback.OnEnd
    End Sub

    Public Sub OnInfo(ByVal info As Infragistics.Documents.RTF.Info) Implements Infragistics.Documents.RTF.ICallback.OnInfo
    End Sub

    Public Sub OnKeyword(ByVal keyword As Infragistics.Documents.RTF.Keyword) Implements Infragistics.Documents.RTF.ICallback.OnKeyword
        ' Line, page and paragraph breaks all become a CRLF, so a page break does not start a new
        ' page.
        If keyword.Symbol = Infragistics.Documents.RTF.Symbol.br OrElse _
                keyword.Symbol = Infragistics.Documents.RTF.Symbol.page OrElse _
                keyword.Symbol = Infragistics.Documents.RTF.Symbol.par Then
            ' The paragraph settings can only be applied once a text element exists, so
            ' UpdateParagraph runs again right after creation.
            If _text Is Nothing Then
                _text = _container.AddText()
                _textPattern.Apply(_text)

                ' update paragraph' style
                UpdateParagraph()
            End If

            ' update character's style
            CheckState()

            ' CheckState runs first so the break carries the current character style.
            _text.AddContent("" & ChrW(13) & ChrW(10), _style)
        End If
    End Sub

    Public Sub OnChar(ByVal ch As Char) Implements Infragistics.Documents.RTF.ICallback.OnChar
        If _text Is Nothing Then
            _text = _container.AddText()
            _textPattern.Apply(_text)

            ' update paragraph' style
            UpdateParagraph()
        End If

        ' update character's style
        CheckState()

        ' replace non-breaking space to the usual one
        If "~" = ch Then ch = ChrW(32)

        ' CheckState has just refreshed _style, so each character uses the formatting in force
        ' when it was read.
        _text.AddContent(ch, _style)
    End Sub

    Public Sub OnImage(ByVal image As Infragistics.Documents.Graphics.Image, ByVal width As Integer, ByVal height As Integer) Implements Infragistics.Documents.RTF.ICallback.OnImage
        If _text Is Nothing Then
            _text = _container.AddText()
            _textPattern.Apply(_text)

            ' update paragraph' style
            UpdateParagraph()
        End If

        ' VG [BR31177] convert image size
        width = CInt(width / 2)
        ' The size is halved before the twip conversion, e.g. 2880 becomes 1440 twips, which is 72
        ' points. CInt rounds halves to even, so 5 becomes 2.
        height = CInt(height / 2)

        ' update character's style
        CheckState()

        ' BKA [BR20991, BR19966] add JPEG compression for graphics in RTF
        image.Preferences.Compressor = Infragistics.Documents.Graphics.ImageCompressors.JPEG
        ' BKA [BR20991, BR19966]

        ' VG [BR34133] add image
        _text.AddContent(image, _
                New Infragistics.Documents.Graphics.Size(Infragistics.Documents.Utils.Converter.TwipsToPoints(width), _
                                                         Infragistics.Documents.Utils.Converter.TwipsToPoints(height)))
        ' VG [BR34133]
    End Sub

    ''' <summary>
    ''' A global change forces every level to update and then clears the global flag. Otherwise only
    ''' the changed levels update, in the order document, section, paragraph, character, and each
    ''' Update clears its own flag.
    ''' </summary>
    Private Sub CheckState()
        If _reader.State.Changed Then
            'no need to spend time to make selective update
            UpdateDocument()
            UpdateSection()
            UpdateParagraph()
            UpdateCharacter()
            _reader.State.Changed = False
            Exit Sub
        End If

        If _reader.State.Document.Changed Then
            UpdateDocument()
        End If

        If _reader.State.Section.Changed Then
            UpdateSection()
        End If

        If _reader.State.Paragraph.Changed Then
            UpdateParagraph()
        End If

        If _reader.State.Character.Changed Then
            UpdateCharacter()
        End If
    End Sub

    ''' <summary>
    ''' Document settings are not mapped. Clearing the flag stops it from being tested again on
    ''' every character.
    ''' </summary>
    Private Sub UpdateDocument()
        _reader.State.Document.Changed = False
    End Sub

    Private Sub UpdateSection()
        _reader.State.Section.Changed = False
    End Sub

    ' VG [BR34133] convert RTF file to document
    Private Sub UpdateParagraph()
        Dim paragraph As Infragistics.Documents.RTF.Paragraph = _reader.State.Paragraph

        ' Without a text element only the flag is cleared. The settings are read again when the
        ' element is created.
        If _text IsNot Nothing Then
            ' update paragraph's style
            _text.Alignment = Infragistics.Documents.Report.TextAlignment.Left

            ' Any alignment not listed below keeps the Left default set above.
            Select Case paragraph.Alignment
                Case Infragistics.Documents.RTF.ParagraphAlignment.Left
                    _text.Alignment = Infragistics.Documents.Report.TextAlignment.Left

                Case Infragistics.Documents.RTF.ParagraphAlignment.Right
                    _text.Alignment = Infragistics.Documents.Report.TextAlignment.Right

                Case Infragistics.Documents.RTF.ParagraphAlignment.Center
                    _text.Alignment = Infragistics.Documents.Report.TextAlignment.Center

                Case Infragistics.Documents.RTF.ParagraphAlignment.Justify, _
                        Infragistics.Documents.RTF.ParagraphAlignment.DistributedJustify

                    _text.Alignment = Infragistics.Documents.Report.TextAlignment.Justify

            End Select

            ' BKA [BR21461] correct RTF paragraph indentation
            _text.Indents.First = Infragistics.Documents.Utils.Converter.TwipsToPoints(paragraph.FirstIndent)
            ' Twips to points, e.g. 720 twips is 36 points. Negative values such as hanging
            ' indents are clamped to 0 below.
            _text.Indents.Left = Infragistics.Documents.Utils.Converter.TwipsToPoints(paragraph.LeftIndent)
            _text.Indents.Right = Infragistics.Documents.Utils.Converter.TwipsToPoints(paragraph.RightIndent)

            If _text.Indents.First < 0 Then _text.Indents.First = 0
            If _text.Indents.Left < 0 Then _text.Indents.Left = 0
            If _text.Indents.Right < 0 Then _text.Indents.Right = 0
            ' BKA [BR21461]
        End If

        paragraph.Changed = False
    End Sub
    ' VG [BR34133]

    Private Sub UpdateCharacter()
        Dim character As Infragistics.Documents.RTF.Character = _reader.State.Character

        ' VG [BR31177] apply character style
        Dim fontStyle As Infragistics.Documents.Graphics.FontStyle = CType(0, Infragistics.Documents.Graphics.FontStyle)
        If character.Bold Then
            fontStyle = fontStyle Or Infragistics.Documents.Graphics.FontStyle.Bold
        End If
        If character.Italic Then
            fontStyle = fontStyle Or Infragistics.Documents.Graphics.FontStyle.Italic
        End If
        If character.Underline Then
            fontStyle = fontStyle Or Infragistics.Documents.Graphics.FontStyle.Underline
        End If
        ' The RTF size is in half-points, so 24 gives 12 points and 23 gives 11.5. Only bold,
        ' italic and underline are carried over.
        _style = Me.GetStyle(Me.GetFont(character.FontIndex, character.FontSize / 2, fontStyle), Me.GetBrush(character.ColorIndex))
        ' VG [BR31177]

        character.Changed = False
    End Sub

    Private Function GetStyle(ByVal font As Infragistics.Documents.Graphics.Font, ByVal brush As Infragistics.Documents.Graphics.Brush) As Infragistics.Documents.Report.Text.Style
        Dim key As New Infragistics.Documents.Report.Text.ShortStyleHashKey(font, brush)
        If _styleHash.ContainsKey(key) Then
            ' VG [BR31177] for better performance, do not create a new object for each style piece
            Return _styleHash.Item(key)
        Else
            Dim style As New Infragistics.Documents.Report.Text.Style(font, brush)
            _styleHash.Add(key, style)
            Return style
        End If
    End Function

    ''' <summary>
    ''' An index of -1 means the reader's default colour. An index missing from the colour table
    ''' gives Black, which is not cached.
    ''' </summary>
    Private Function GetBrush(ByVal index As Integer) As Infragistics.Documents.Graphics.Brush
        ' VG [BR31177] convert RTF file to RepoertDocuemnt
        If index = -1 Then
            index = _reader.DefaultColorIndex
        End If
        If _brushHash.ContainsKey(index) Then
            ' VG [BR31177] for better performance, do not create a new object for each style piece (character)
            Return _brushHash.Item(index)
        End If
        If _reader.Colors.ContainsKey(index) Then
            Dim c As Infragistics.Documents.RTF.Color = _reader.Colors.Item(index)
            Dim brush As Infragistics.Documents.Graphics.Brush = New Infragistics.Documents.Graphics.SolidColorBrush(New Infragistics.Documents.Graphics.Color(c.R, c.G, c.B))
            _brushHash.Add(index, brush)
            Return brush
        End If
        Return Infragistics.Documents.Graphics.Brushes.Black
    End Function

    ''' <summary>
    ''' An index of -1 means the reader's default font. A missing or empty name, Symbol or System
    ''' becomes Arial, and a size of 0 or less becomes 12. The cache key uses these substituted
    ''' values.
    ''' </summary>
    Private Function GetFont(ByVal index As Integer, ByVal size As Single, ByVal style As Infragistics.Documents.Graphics.FontStyle) As Infragistics.Documents.Graphics.Font
        ' VG [BR31177] convert RTF file to RepoertDocuemnt
        If index = -1 Then
            index = _reader.DefaultFontIndex
        End If
        Dim name As String = Nothing
        If _reader.Fonts.ContainsKey(index) Then
            name = _reader.Fonts.Item(index).Name
        End If

        ' BKA [BR33576] asp.net printing
        If String.IsNullOrEmpty(name) OrElse name.Equals("Symbol") OrElse name.Equals("System") Then
            name = "Arial"
        End If
        ' BKA [BR33576]

        If size <= 0 Then
            ' BKA [BR33576] asp.net printing
            size = 12
            ' BKA [BR33576]
        End If
        ' VG [BR31177]

        ' VG [BR31177] optimize, for better performance
        Dim key As New Infragistics.Documents.Graphics.FontHashKey(name, size, style)
        If _fontHash.ContainsKey(key) Then
            Return _fontHash.Item(key)
        End If
        Dim font As New Infragistics.Documents.Graphics.Font(name, size, style)
        _fontHash.Add(key, font)
        Return font
        ' VG [BR31177]
    End Function
    ' VG [BR34133] convter RTF file to document


End Class
