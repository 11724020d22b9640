' Stands in for Microsoft.Ink (the pen-input library, not to be had here): an overlay that draws strokes with the
' mouse on a control, and ink kept in an own simple binary format (not the library's) or saved as a GIF picture.
' Ink-space units are HIMETRIC (0.01 mm), taken at 96 pixels per inch.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO

Namespace Microsoft.Ink

    Public Enum PersistenceFormat
        InkSerializedFormat = 0
        Gif = 2
    End Enum

    Public Enum InkOverlayEditingMode
        Ink = 0
        Delete = 1
    End Enum

    Public Enum InkOverlayEraserMode
        PointErase = 1
    End Enum

    ''' <summary>The colour and width (ink space) of new strokes.</summary>
    Public Class DrawingAttributes
        Public Property Color As Color = Color.Black
        Public Property Width As Single = 42
    End Class

    ''' <summary>One pen stroke: its points in ink space, colour and width.</summary>
    Friend Class Stroke
        Friend Color As Color
        Friend Width As Single
        Friend ReadOnly Points As New List(Of Point)
    End Class

    ''' <summary>
    ''' A set of strokes. Save(InkSerializedFormat) writes the bytes "I", 1, then per stroke its ARGB colour, width and
    ''' points (so an empty ink is 2 bytes), which Load reads back; Load also takes Nothing or all-zero bytes as an
    ''' empty ink. Save(Gif) draws the strokes on a transparent picture of their bounds.
    ''' </summary>
    Public Class Ink
        Friend Const PixelsPerUnit As Single = 96 / 2540.0F
        Friend ReadOnly Strokes As New List(Of Stroke)

        Public Sub DeleteStrokes()
            Strokes.Clear()
        End Sub

        Public Sub Load(inkdata As Byte())
            Strokes.Clear()
            If inkdata Is Nothing OrElse inkdata.All(Function(b) b = 0) Then Return
            Using reader As New BinaryReader(New MemoryStream(inkdata))
                If reader.ReadByte() <> AscW("I"c) OrElse reader.ReadByte() <> 1 Then Throw New ArgumentException("Not ink data.", NameOf(inkdata))
                While reader.BaseStream.Position < reader.BaseStream.Length
                    Dim s As New Stroke With {.Color = Color.FromArgb(reader.ReadInt32()), .Width = reader.ReadSingle()}
                    For i As Integer = 1 To reader.ReadInt32()
                        s.Points.Add(New Point(reader.ReadInt32(), reader.ReadInt32()))
                    Next
                    Strokes.Add(s)
                End While
            End Using
        End Sub

        Public Function Save(p As PersistenceFormat) As Byte()
            Using stream As New MemoryStream
                If p = PersistenceFormat.Gif Then
                    SaveGif(stream)
                Else
                    Dim writer As New BinaryWriter(stream)
                    writer.Write(CByte(AscW("I"c)))
                    writer.Write(CByte(1))
                    For Each s As Stroke In Strokes
                        writer.Write(s.Color.ToArgb())
                        writer.Write(s.Width)
                        writer.Write(s.Points.Count)
                        For Each pt As Point In s.Points
                            writer.Write(pt.X)
                            writer.Write(pt.Y)
                        Next
                    Next
                    writer.Flush()
                End If
                Return stream.ToArray()
            End Using
        End Function

        Private Sub SaveGif(stream As Stream)
            Dim all As List(Of Point) = Strokes.SelectMany(Function(s) s.Points).ToList()
            Dim margin As Single = If(Strokes.Count = 0, 0, Strokes.Max(Function(s) s.Width) * PixelsPerUnit / 2 + 1)
            Dim left As Single = If(all.Count = 0, 0, all.Min(Function(pt) pt.X) * PixelsPerUnit - margin)
            Dim top As Single = If(all.Count = 0, 0, all.Min(Function(pt) pt.Y) * PixelsPerUnit - margin)
            Dim width As Integer = If(all.Count = 0, 1, CInt(Math.Ceiling(all.Max(Function(pt) pt.X) * PixelsPerUnit + margin - left)))
            Dim height As Integer = If(all.Count = 0, 1, CInt(Math.Ceiling(all.Max(Function(pt) pt.Y) * PixelsPerUnit + margin - top)))
            Using picture As New Bitmap(Math.Max(width, 1), Math.Max(height, 1))
                Using g As Graphics = Graphics.FromImage(picture)
                    g.Clear(Color.Transparent)
                    g.TranslateTransform(-left, -top)
                    Draw(g)
                End Using
                picture.Save(stream, ImageFormat.Gif)
            End Using
        End Sub

        ''' <summary>Draws the strokes, in pixels, on <paramref name="g"/>.</summary>
        Friend Sub Draw(g As Graphics)
            g.SmoothingMode = SmoothingMode.AntiAlias
            For Each s As Stroke In Strokes
                Dim pts As PointF() = s.Points.Select(Function(pt) New PointF(pt.X * PixelsPerUnit, pt.Y * PixelsPerUnit)).ToArray()
                Dim w As Single = Math.Max(1, s.Width * PixelsPerUnit)
                If pts.Length = 1 Then
                    Using b As New SolidBrush(s.Color)
                        g.FillEllipse(b, pts(0).X - w / 2, pts(0).Y - w / 2, w, w)
                    End Using
                ElseIf pts.Length > 1 Then
                    Using pen As New Pen(s.Color, w) With {.StartCap = LineCap.Round, .EndCap = LineCap.Round, .LineJoin = LineJoin.Round}
                        g.DrawLines(pen, pts)
                    End Using
                End If
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Ink over a control, given by its Handle. It always shows its ink on the control; while Enabled, the mouse's left
    ''' button draws new strokes (EditingMode Ink) or erases the points under an eraser of EraserWidth (Delete).
    ''' </summary>
    Public Class InkOverlay
        Private control As Control
        Private current As Stroke
        Private _ink As New Ink

        Public Property Enabled As Boolean
        Public Property DefaultDrawingAttributes As New DrawingAttributes
        Public Property EditingMode As InkOverlayEditingMode
        Public Property EraserMode As InkOverlayEraserMode = InkOverlayEraserMode.PointErase
        Public Property EraserWidth As Integer = 200

        ''' <summary>The ink shown; it can only be replaced while the overlay is not Enabled.</summary>
        Public Property Ink As Ink
            Get
                Return _ink
            End Get
            Set(value As Ink)
                If Enabled Then Throw New InvalidOperationException("The ink cannot be changed while the overlay is enabled.")
                _ink = value
                control?.Invalidate()
            End Set
        End Property

        Public Property Handle As IntPtr
            Get
                Return If(control Is Nothing, IntPtr.Zero, control.Handle)
            End Get
            Set(value As IntPtr)
                If control IsNot Nothing Then
                    RemoveHandler control.Paint, AddressOf OnPaint
                    RemoveHandler control.MouseDown, AddressOf OnMouse
                    RemoveHandler control.MouseMove, AddressOf OnMouse
                    RemoveHandler control.MouseUp, AddressOf OnMouseUp
                End If
                control = Control.FromHandle(value)
                If control IsNot Nothing Then
                    AddHandler control.Paint, AddressOf OnPaint
                    AddHandler control.MouseDown, AddressOf OnMouse
                    AddHandler control.MouseMove, AddressOf OnMouse
                    AddHandler control.MouseUp, AddressOf OnMouseUp
                End If
            End Set
        End Property

        ''' <summary>Redraws the ink inside <paramref name="rect"/> (pixels) of the control.</summary>
        Public Sub Draw(rect As Rectangle)
            control?.Invalidate(rect)
        End Sub

        Private Sub OnPaint(sender As Object, e As PaintEventArgs)
            _ink.Draw(e.Graphics)
        End Sub

        Private Sub OnMouse(sender As Object, e As MouseEventArgs)
            If Not Enabled OrElse e.Button <> MouseButtons.Left Then Return
            Dim pt As New Point(CInt(e.X / Microsoft.Ink.Ink.PixelsPerUnit), CInt(e.Y / Microsoft.Ink.Ink.PixelsPerUnit))
            If EditingMode = InkOverlayEditingMode.Delete Then
                EraseAt(pt)
            Else
                If current Is Nothing Then
                    current = New Stroke With {.Color = DefaultDrawingAttributes.Color, .Width = DefaultDrawingAttributes.Width}
                    _ink.Strokes.Add(current)
                End If
                current.Points.Add(pt)
            End If
            control.Invalidate()
        End Sub

        Private Sub OnMouseUp(sender As Object, e As MouseEventArgs)
            current = Nothing
        End Sub

        ''' <summary>Removes the points within EraserWidth / 2 of <paramref name="center"/>, splitting the strokes there.</summary>
        Private Sub EraseAt(center As Point)
            Dim kept As New List(Of Stroke)
            For Each s As Stroke In _ink.Strokes
                Dim part As Stroke = Nothing
                For Each pt As Point In s.Points
                    If Math.Sqrt(CDbl(pt.X - center.X) ^ 2 + CDbl(pt.Y - center.Y) ^ 2) <= EraserWidth / 2 Then
                        part = Nothing
                    Else
                        If part Is Nothing Then
                            part = New Stroke With {.Color = s.Color, .Width = s.Width}
                            kept.Add(part)
                        End If
                        part.Points.Add(pt)
                    End If
                Next
            Next
            _ink.Strokes.Clear()
            _ink.Strokes.AddRange(kept)
        End Sub
    End Class

End Namespace
