' Stand-in for the outside library's Infragistics.Documents.RTF reader (not to be had here): a small RTF parser that
' reads the font and colour tables, follows the character and paragraph formatting, and hands text, breaks and
' pictures to an ICallback, written from the project's callers.
Imports System.Text

Namespace Infragistics.Documents.RTF

    ''' <summary>Receives what a <see cref="Reader"/> finds, in document order.</summary>
    Public Interface ICallback
        Sub OnStart()
        Sub OnEnd()
        Sub OnInfo(info As Info)
        Sub OnKeyword(keyword As Keyword)
        Sub OnChar(ch As Char)
        ''' <summary>A picture, with its width and height in twips.</summary>
        Sub OnImage(image As Infragistics.Documents.Graphics.Image, width As Integer, height As Integer)
    End Interface

    ''' <summary>The breaks that reach <see cref="ICallback.OnKeyword"/>: \line, \page and \par.</summary>
    Public Enum Symbol
        br
        page
        par
    End Enum

    Public Class Keyword
        Public Sub New(symbol As Symbol)
            Me.Symbol = symbol
        End Sub

        Public ReadOnly Property Symbol As Symbol
    End Class

    ''' <summary>The document's information group (\info) was met.</summary>
    Public Class Info
    End Class

    ''' <summary>An entry of the colour table.</summary>
    Public Class Color
        Public Property R As Byte
        Public Property G As Byte
        Public Property B As Byte
    End Class

    ''' <summary>An entry of the font table.</summary>
    Public Class FontEntry
        Public Property Name As String
    End Class

    Public Enum ParagraphAlignment
        Left
        Right
        Center
        Justify
        DistributedJustify
    End Enum

    ''' <summary>The character formatting in force; -1 indexes stand for the reader's defaults, FontSize is in half-points.</summary>
    Public Class Character
        Public Property Changed As Boolean = True
        Public Property Bold As Boolean
        Public Property Italic As Boolean
        Public Property Underline As Boolean
        Public Property FontIndex As Integer = -1
        Public Property FontSize As Integer = 24
        Public Property ColorIndex As Integer = -1

        Friend Function Clone() As Character
            Return CType(MemberwiseClone(), Character)
        End Function
    End Class

    ''' <summary>The paragraph formatting in force; indents are in twips.</summary>
    Public Class Paragraph
        Public Property Changed As Boolean = True
        Public Property Alignment As ParagraphAlignment
        Public Property FirstIndent As Integer
        Public Property LeftIndent As Integer
        Public Property RightIndent As Integer

        Friend Function Clone() As Paragraph
            Return CType(MemberwiseClone(), Paragraph)
        End Function
    End Class

    Public Class DocumentState
        Public Property Changed As Boolean = True
    End Class

    Public Class SectionState
        Public Property Changed As Boolean = True
    End Class

    ''' <summary>
    ''' The formatting in force while reading. Each part's Changed is set when the part changes; Changed is set
    ''' when a group ends and the formatting of the enclosing group comes back.
    ''' </summary>
    Public Class State
        Public Property Changed As Boolean = True
        Public Property Document As New DocumentState
        Public Property Section As New SectionState
        Public Property Paragraph As New Paragraph
        Public Property Character As New Character
    End Class

    ''' <summary>Reads an RTF stream and calls its <see cref="ICallback"/> for the text, breaks, pictures and info.</summary>
    Public Class Reader
        ''' <summary>What an open group saved of the enclosing one.</summary>
        Private Structure Saved
            Dim Destination As String, Character As Character, Paragraph As Paragraph, UnicodeSkip As Integer
        End Structure

        ''' <summary>Groups that hold no document text.</summary>
        Private Shared ReadOnly Skipped As String() = {"stylesheet", "info", "nonshppict", "listtable", "listoverridetable", "revtbl",
            "header", "headerl", "headerr", "headerf", "footer", "footerl", "footerr", "footerf"}
        Private Shared ReadOnly Breaks As New Dictionary(Of String, Symbol) From {{"par", Symbol.par}, {"line", Symbol.br}, {"page", Symbol.page}}
        Private Shared ReadOnly Specials As New Dictionary(Of String, Char) From {{"tab", ControlChars.Tab}, {"emdash", ChrW(&H2014)},
            {"endash", ChrW(&H2013)}, {"bullet", ChrW(&H2022)}, {"lquote", ChrW(&H2018)}, {"rquote", ChrW(&H2019)},
            {"ldblquote", ChrW(&H201C)}, {"rdblquote", ChrW(&H201D)}}

        Private ReadOnly _stream As IO.Stream
        Private ReadOnly _callback As ICallback
        Private ReadOnly _groups As New Stack(Of Saved)
        Private _data As Byte(), _pos As Integer
        Private _encoding As Encoding = Encoding.GetEncoding(1252)
        ' The destination of the current group: "" for document text, "fonttbl", "colortbl", "pict" or "skip".
        Private _destination As String = ""
        Private _star As Boolean, _unicodeSkip As Integer = 1, _toSkip As Integer
        Private _fontIndex As Integer, _colorIndex As Integer, _color As Color
        Private ReadOnly _text As New StringBuilder
        Private _picWidth, _picHeight, _picWidthGoal, _picHeightGoal As Integer

        Public Sub New(stream As IO.Stream, callback As ICallback)
            _stream = stream
            _callback = callback
        End Sub

        Public ReadOnly Property State As New State
        Public ReadOnly Property Colors As New Dictionary(Of Integer, Color)
        Public ReadOnly Property Fonts As New Dictionary(Of Integer, FontEntry)
        ''' <summary>The font of \deff.</summary>
        Public Property DefaultFontIndex As Integer
        ''' <summary>The colour table's automatic colour.</summary>
        Public ReadOnly Property DefaultColorIndex As Integer = 0

        Public Sub Read()
            Using buffer As New IO.MemoryStream
                _stream.CopyTo(buffer)
                _data = buffer.ToArray()
            End Using
            _callback.OnStart()
            Do While _pos < _data.Length
                Dim b = _data(_pos)
                _pos += 1
                Select Case ChrW(b)
                    Case "{"c
                        _groups.Push(New Saved With {.Destination = _destination, .Character = State.Character.Clone(),
                            .Paragraph = State.Paragraph.Clone(), .UnicodeSkip = _unicodeSkip})
                    Case "}"c
                        EndGroup()
                    Case "\"c
                        ReadControl()
                    Case vbCr, vbLf
                    Case Else
                        Text(If(b < 128, ChrW(b), _encoding.GetString(_data, _pos - 1, 1)(0)))
                End Select
            Loop
            _callback.OnEnd()
        End Sub

        Private Sub EndGroup()
            If _groups.Count = 0 Then Return
            Dim saved = _groups.Pop()
            If _destination = "pict" AndAlso saved.Destination <> "pict" Then EndPicture()
            _destination = saved.Destination
            _unicodeSkip = saved.UnicodeSkip
            State.Character = saved.Character
            State.Paragraph = saved.Paragraph
            State.Changed = True
        End Sub

        ''' <summary>Reads what follows a backslash: a control symbol, or a control word with its optional number.</summary>
        Private Sub ReadControl()
            If _pos >= _data.Length Then Return
            Dim c = ChrW(_data(_pos))
            _pos += 1
            If Not IsLetter(_pos - 1) Then
                Select Case c
                    Case "'"c
                        Dim code = Convert.ToByte(Encoding.ASCII.GetString(_data, _pos, 2), 16)
                        _pos += 2
                        Text(_encoding.GetString({code})(0))
                    Case "*"c
                        _star = True
                    Case "~"c, "\"c, "{"c, "}"c
                        Text(c)
                End Select
                Return
            End If
            Dim start = _pos - 1
            Do While IsLetter(_pos)
                _pos += 1
            Loop
            Dim word = Encoding.ASCII.GetString(_data, start, _pos - start)
            Dim numberStart = _pos, param = 0, hasParam = False
            If _pos < _data.Length AndAlso (_data(_pos) = AscW("-"c) OrElse Char.IsDigit(ChrW(_data(_pos)))) Then
                _pos += 1
                Do While _pos < _data.Length AndAlso Char.IsDigit(ChrW(_data(_pos)))
                    _pos += 1
                Loop
                hasParam = Integer.TryParse(Encoding.ASCII.GetString(_data, numberStart, _pos - numberStart), param)
            End If
            If _pos < _data.Length AndAlso _data(_pos) = 32 Then _pos += 1
            If word = "bin" Then
                ' Binary data: param raw bytes, kept as hex when they are a picture's.
                If _destination = "pict" Then _text.Append(BitConverter.ToString(_data, _pos, param).Replace("-", ""))
                _pos += param
            Else
                ControlWord(word, hasParam, param)
            End If
        End Sub

        ''' <summary>True when the byte at <paramref name="i"/> is an ASCII letter (control words are made of them).</summary>
        Private Function IsLetter(i As Integer) As Boolean
            Return i < _data.Length AndAlso _data(i) < 128 AndAlso Char.IsLetter(ChrW(_data(i)))
        End Function

        Private Sub ControlWord(word As String, hasParam As Boolean, param As Integer)
            Dim star = _star
            _star = False
            If _destination = "skip" Then Return
            If (star AndAlso word <> "shppict") OrElse Skipped.Contains(word) Then
                If word = "info" Then _callback.OnInfo(New Info)
                _destination = "skip"
                Return
            End If
            If Breaks.ContainsKey(word) Then
                If _destination = "" Then _callback.OnKeyword(New Keyword(Breaks(word)))
                Return
            End If
            Dim isOn = Not hasParam OrElse param <> 0
            Dim character = State.Character, paragraph = State.Paragraph
            Select Case word
                Case "fonttbl", "colortbl", "pict"
                    _destination = word
                    _text.Clear()
                    _colorIndex = 0
                    _picWidth = 0 : _picHeight = 0 : _picWidthGoal = 0 : _picHeightGoal = 0
                Case "red", "green", "blue"
                    If _color Is Nothing Then _color = New Color
                    If word = "red" Then _color.R = CByte(param) Else If word = "green" Then _color.G = CByte(param) Else _color.B = CByte(param)
                Case "picw" : _picWidth = param
                Case "pich" : _picHeight = param
                Case "picwgoal" : _picWidthGoal = param
                Case "pichgoal" : _picHeightGoal = param
                Case "ansicpg"
                    Try
                        _encoding = Encoding.GetEncoding(param)
                    Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is NotSupportedException
                    End Try
                Case "deff"
                    DefaultFontIndex = param
                    State.Document.Changed = True
                Case "sectd", "sect"
                    State.Section.Changed = True
                Case "u"
                    Text(ChrW(If(param < 0, param + 65536, param)))
                    _toSkip = _unicodeSkip
                Case "uc" : _unicodeSkip = param
                Case "pard" : State.Paragraph = New Paragraph
                Case "ql" : paragraph.Alignment = ParagraphAlignment.Left : paragraph.Changed = True
                Case "qr" : paragraph.Alignment = ParagraphAlignment.Right : paragraph.Changed = True
                Case "qc" : paragraph.Alignment = ParagraphAlignment.Center : paragraph.Changed = True
                Case "qj" : paragraph.Alignment = ParagraphAlignment.Justify : paragraph.Changed = True
                Case "qd" : paragraph.Alignment = ParagraphAlignment.DistributedJustify : paragraph.Changed = True
                Case "fi" : paragraph.FirstIndent = param : paragraph.Changed = True
                Case "li" : paragraph.LeftIndent = param : paragraph.Changed = True
                Case "ri" : paragraph.RightIndent = param : paragraph.Changed = True
                Case "plain" : State.Character = New Character
                Case "b" : character.Bold = isOn : character.Changed = True
                Case "i" : character.Italic = isOn : character.Changed = True
                Case "ul" : character.Underline = isOn : character.Changed = True
                Case "ulnone" : character.Underline = False : character.Changed = True
                Case "fs" : character.FontSize = param : character.Changed = True
                Case "cf" : character.ColorIndex = param : character.Changed = True
                Case "f"
                    If _destination = "fonttbl" Then
                        _fontIndex = param
                    Else
                        character.FontIndex = param : character.Changed = True
                    End If
                Case Else
                    If Specials.ContainsKey(word) Then Text(Specials(word))
            End Select
        End Sub

        ''' <summary>Text of the current destination: document text, a font name, a colour entry end, or picture hex.</summary>
        Private Sub Text(c As Char)
            If _toSkip > 0 Then
                _toSkip -= 1
                Return
            End If
            Select Case _destination
                Case ""
                    _callback.OnChar(c)
                Case "fonttbl"
                    If c <> ";"c Then
                        _text.Append(c)
                    Else
                        Fonts(_fontIndex) = New FontEntry With {.Name = _text.ToString().Trim()}
                        _text.Clear()
                    End If
                Case "colortbl"
                    If c = ";"c Then
                        If _color IsNot Nothing Then Colors(_colorIndex) = _color
                        _color = Nothing
                        _colorIndex += 1
                    End If
                Case "pict"
                    If Uri.IsHexDigit(c) Then _text.Append(c)
            End Select
        End Sub

        ''' <summary>Hands the picture just read to the callback, sized by its goal size (else its own size).</summary>
        Private Sub EndPicture()
            Dim hex = _text.ToString(), bytes(hex.Length \ 2 - 1) As Byte
            For i = 0 To bytes.Length - 1
                bytes(i) = Convert.ToByte(hex.Substring(2 * i, 2), 16)
            Next
            _text.Clear()
            _callback.OnImage(New Infragistics.Documents.Graphics.Image(bytes),
                If(_picWidthGoal > 0, _picWidthGoal, _picWidth), If(_picHeightGoal > 0, _picHeightGoal, _picHeight))
        End Sub
    End Class

End Namespace
