' Edits the notes that belong to one owner, shown as thumbnails in a grid bound to listeImages.
' Each note is either typed text or TabletPC ink. The facade fills the list when the form is shown
' (loadImages) and receives it back on closing (saveImages). The text box and ink overlay edit the
' active row. appliqueModif writes them into that row before the row changes, before a note is
' added and before saving. AfterRowActivate loads the newly active row back into them. Each row
' holds NoteSmall (thumbnail bitmap), NoteBig (serialized ink bytes), Description and TextNote.
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinGrid
Imports System.IO
Imports System.Runtime.InteropServices


Partial Public Class Notes


#Region "Variables globales du formulaire"
    ''' <summary>
    ''' Owner name appears only in the window title; the id and type below are passed to the facade
    ''' for both loading and saving.
    ''' </summary>
    Public nomProprietaireImages As String
    Public idProprietaireImages As String
    ''' <summary>
    ''' The value "Division" makes closing hide the form instead of closing it.
    ''' </summary>
    Public typeImages As String
    Public facade As FacadeControleur
    Public imagePreview As Bitmap

    ''' <summary>
    ''' Three-element byte array stored as NoteBig for new notes and for text notes, in place of
    ''' real ink.
    ''' </summary>
    Dim inkBlank() As Byte = New Byte(2) {}

    'Ink Global pour la gestion de la TabletPC
    Private oInk As Object

    ''' <summary>
    ''' Used by appliqueModif to copy the text box's on-screen pixels into a thumbnail bitmap.
    ''' </summary>
    Public Declare Auto Function BitBlt Lib "GDI32.DLL" Alias "BitBlt" _
(ByVal hdcDest As IntPtr, _
ByVal nXDest As Integer, ByVal nYDest As Integer, _
ByVal nWidth As Integer, ByVal nHeight As Integer, _
ByVal hdcSrc As IntPtr, _
ByVal nXSrc As Integer, ByVal nYSrc As Integer, _
ByVal dwRop As Integer) As Boolean
#End Region


    ''' <summary>
    ''' Runs on HandleCreated because the overlay is attached to PanelInk's window handle. It starts
    ''' disabled, and a later row activation or load enables it.
    ''' </summary>
    Private Sub Notes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        oInk = New Microsoft.Ink.InkOverlay()
        oInk.Handle = Me.PanelInk.Handle
        oInk.Enabled = False
        oInk.DefaultDrawingAttributes.Color = Color.Blue
        ' Pen width is in ink space units, the same units as the 42/200 choices of the pen
        ' buttons.
        oInk.DefaultDrawingAttributes.Width = 42
        ' Sizes the grid once at start, since Resize may not have fired yet.
        Call Notes_Resize(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Saves the editors into the row that is being left, before the grid moves to another row.
    ''' </summary>
    Private Sub thumbsImages_BeforeRowDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles thumbsImages.BeforeRowDeactivate
        Call appliqueModif()
    End Sub

    Private Sub thumbsImages_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles thumbsImages.AfterRowActivate
        ' Convert.ToString turns a DBNull description into an empty string.
        DescriptionText.Text = Convert.ToString(thumbsImages.ActiveRow.Cells("Description").Value)


        If thumbsImages.ActiveRow.Cells("TextNote").Value Is System.DBNull.Value Then
            TextNote.Text = ""
        Else
            TextNote.Text = CStr(thumbsImages.ActiveRow.Cells("TextNote").Value)
        End If

        ' A non-empty text puts the row in text mode; image index 1 on the button marks text mode
        ' and 0 marks ink mode.
        If TextNote.Text <> "" Then
            TextNote.Visible = True
            TextNote.Enabled = True
            TextNoteButton.Appearance.Image = 1
        Else
            TextNote.Visible = False
            TextNote.Enabled = False
            TextNoteButton.Appearance.Image = 0
        End If

        ' The Ink object is replaced only while the overlay is disabled. The new ink is then
        ' loaded from the row's NoteBig bytes and redrawn over the whole panel.
        oInk.Enabled = False
        oInk.Ink = New Microsoft.Ink.Ink()
        oInk.Ink.Load(thumbsImages.ActiveRow.Cells("NoteBig").Value)
        oInk.Enabled = True
        oInk.Draw(New Rectangle(0, 0, PanelInk.Width, PanelInk.Height))
    End Sub

    Private Sub DescriptionText_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescriptionText.Validated
        If Not thumbsImages.ActiveRow Is Nothing Then
            thumbsImages.ActiveRow.Cells("Description").Value = Me.DescriptionText.Text
        End If
    End Sub

    ''' <summary>
    ''' Saves the current note first, so that its edits are not lost when the new row takes focus.
    ''' </summary>
    Private Sub AjoutImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AjoutImage.Click
        If Not thumbsImages.ActiveRow Is Nothing Then
            'We save the selected photo to the list
            Call appliqueModif()

        End If

        ' The values follow the column order NoteSmall, NoteBig, Description, TextNote.
        ' A picture's file is opened by libgdiplus, past MONO_IOMAP: its path takes this system's separator.
        listeImages.Rows.Add(New Object() {New Bitmap((currentDirectory & "\templates\aucunenotesmall.gif").Replace("\", IO.Path.DirectorySeparatorChar)), inkBlank, "Description", "Nouvelle note"})
        thumbsImages.DataBind()
        ' The new row is last, so activating it loads its "Nouvelle note" text through
        ' AfterRowActivate.
        If thumbsImages.Rows.Count > 0 Then
            thumbsImages.Rows(thumbsImages.Rows.Count - 1).Activate()
        End If


        DescriptionText.Enabled = True
        oInk.Enabled = True
        ' Restores the grid background, which is cleared when the list becomes empty.
        PanelInk.BackgroundImage = carreaute.Images(0)
        TextNote.Visible = True

    End Sub

    Private Sub SupprImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SupprImage.Click
        If Not thumbsImages.ActiveRow Is Nothing Then
            'We verify to be sure to delete the image
            Dim selectionBox As New CustomDialog
            selectionBox.Message.Text = "Voulez-vous vraiment supprimer cette image?"
            ' Delete(False) below skips the grid's own prompt, because this dialog has already
            ' asked.
            selectionBox.ShowDialog()

            If selectionBox.DialogResult = DialogResult.Yes Then
                'We delete the selected image
                thumbsImages.ActiveRow.Delete(False)

                ' With no notes left, every editor is disabled and cleared so nothing can be drawn
                ' or typed without a row.
                If listeImages.Rows.Count = 0 Then


                    DescriptionText.Enabled = False
                    TextNote.Enabled = False
                    TextNote.Text = ""
                    oInk.Enabled = False
                    oInk.Ink.DeleteStrokes()


                    PanelInk.BackgroundImage = Nothing
                Else
                    DescriptionText.Enabled = True
                    TextNote.Enabled = True
                    oInk.Enabled = True
                    PanelInk.BackgroundImage = carreaute.Images(0)
                End If
            End If

            ' After a deletion leaves no active row, the first remaining row is activated so the
            ' editors show a note again.
            If thumbsImages.ActiveRow Is Nothing And thumbsImages.Rows.Count > 0 Then
                thumbsImages.ActiveRow = thumbsImages.Rows(0)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Saving runs on every close attempt, even one that is then cancelled.
    ''' </summary>
    Private Sub frmNotes_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Call Me.saveImages()

        If listeImages.Rows.Count > 0 Then
            ' The first note's thumbnail becomes the owner's preview image.
            Me.imagePreview = CType(listeImages.Rows(0).GetCellValue("NoteSmall"), Bitmap)
        End If

        If Not Owner Is Nothing Then
            Owner.Focus()
        End If

        ' For "Division" the close is cancelled and the form is only hidden, so it is reused.
        ' VisibleChanged then reloads the notes when it is shown again.
        If typeImages = "Division" Then
            e.Cancel = True
            Me.Hide()
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Reloads from the facade each time the form becomes visible, which discards unsaved state
    ''' from any earlier showing.
    ''' </summary>
    Private Sub frmImages_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Call loadImages()
        End If
    End Sub

    Public Sub saveImages()
        'We save the selected photo to the list
        Call appliqueModif()

        'Effacer toutes les nouvelles notes vides
        Dim i As Integer, total As Integer
        i = 0
        total = thumbsImages.Rows.Count()
        ' Placeholder notes are removed before saving. These are text still equal to "Nouvelle
        ' note", or empty text whose NoteBig has length 2. After a deletion the later rows shift
        ' down, so i and total are both decreased and index i is checked again.
        While i < total = True
            Dim texteNote As Object = thumbsImages.Rows.Item(i).Cells("TextNote").Value
            If texteNote Is System.DBNull.Value Then texteNote = ""
            If texteNote = "Nouvelle note" Or (texteNote = "" And thumbsImages.Rows.Item(i).Cells("NoteBig").Value.Length = 2) Then
                thumbsImages.Rows.Item(i).Delete(False)
                i -= 1
                total -= 1
            End If
            i += 1
        End While

        ' The list, now without placeholders, is passed back to the facade to store.
        facade.modifierNotes(idProprietaireImages, typeImages, listeImages)
    End Sub


    Public Sub loadImages()
        Me.Text = "Visionner les notes (" & typeImages & ": " & nomProprietaireImages & ")"

        ' Starts with an empty Ink so strokes from a previous owner are not shown.
        oInk.Enabled = False
        oInk.Ink = New Microsoft.Ink.Ink()
        oInk.Enabled = True

        facade.getNotes(idProprietaireImages, typeImages, listeImages)

        'Si il n'y a pas d'images, on ajoute une image vide
        If listeImages.Rows.Count = 0 Then
            ' Adds a blank note so a new owner always has a row to write on.
            AjoutImage_Click(Nothing, Nothing)
        End If

        'SI il n'y a aucune images, on désactive la description :


        If listeImages.Rows.Count = 0 Then
            DescriptionText.Enabled = False
            oInk.Enabled = False
            TextNote.Text = ""

            PanelInk.BackgroundImage = Nothing
            Exit Sub
        Else
            DescriptionText.Enabled = True
        End If

        PanelInk.BackgroundImage = carreaute.Images(0)
    End Sub

    Private Sub FinePointe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinePointe.Click
        oInk.DefaultDrawingAttributes.Width = 42
        oInk.EditingMode = Microsoft.Ink.InkOverlayEditingMode.Ink
    End Sub

    Private Sub GrasPointe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrasPointe.Click
        ' Bold pen; the fine pen and the eraser set the editing mode back each time, so switching
        ' tools in any order works.
        oInk.DefaultDrawingAttributes.Width = 200
        oInk.EditingMode = Microsoft.Ink.InkOverlayEditingMode.Ink
    End Sub

    Private Sub Efface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Efface.Click
        ' Point erase removes only the parts of strokes under the 600-unit eraser, not whole
        ' strokes.
        oInk.EditingMode = Microsoft.Ink.InkOverlayEditingMode.Delete
        oInk.EraserMode = Microsoft.Ink.InkOverlayEraserMode.PointErase
        oInk.EraserWidth = 600
    End Sub

    Public Sub appliqueModif()
        'Si il n'y a pas d'images on sort
        If thumbsImages.ActiveRow Is Nothing Then
            Exit Sub
        End If

        ' A visible text box means text mode. The row's ink is replaced by inkBlank, and an empty
        ' text is stored as "Nouvelle note", which saveImages later drops.
        If TextNote.Visible = True Then
            If TextNote.Text = "" Then
                TextNote.Text = "Nouvelle note"
            End If
            thumbsImages.ActiveRow.Cells("NoteBig").Value = inkBlank
            thumbsImages.ActiveRow.Cells("TextNote").Value = TextNote.Text

            'Creation du thumbnail:
            Dim Graphic As Graphics = TextNote.CreateGraphics()
            ' The width is cut by 8 pixels. BitBlt's destination here is BMP (G2), and its source
            ' is the text box's screen.
            Dim BMP As Bitmap = New Bitmap(TextNote.ClientRectangle.Width - 8, TextNote.ClientRectangle.Height, Graphic)
            Dim G2 As Graphics = Graphics.FromImage(BMP)
            Dim destDeviceContext As IntPtr = Graphic.GetHdc()
            Dim srcDeviceContext As IntPtr = G2.GetHdc()
            Try
                ' &HCC0020 is the SRCCOPY raster operation, a plain pixel copy.
                BitBlt(srcDeviceContext, 0, 0, TextNote.ClientRectangle.Width, TextNote.ClientRectangle.Height, destDeviceContext, 0, 0, &HCC0020)
            Catch ex As TypeLoadException
                ' No gdi32 off Windows: the thumbnail stays blank.
            End Try
            Graphic.ReleaseHdc(destDeviceContext)
            G2.ReleaseHdc(srcDeviceContext)
            G2.Dispose()
            Graphic.Dispose()
            ' The capture is stretched to 134 wide by 128 high, whatever the box size.
            Dim imageAdapter As Bitmap = New Bitmap(BMP, 134, 128)
            BMP.Dispose()
            thumbsImages.ActiveRow.Cells("NoteSmall").Value = imageAdapter

        Else
            Dim imageNoteBig As Bitmap
            'if Inkblank : 
            If oInk.Ink.Save(Microsoft.Ink.PersistenceFormat.InkSerializedFormat).Length = 2 Then
                imageNoteBig = New Bitmap((currentDirectory + "\templates\aucunenotesmall.gif").Replace("\", IO.Path.DirectorySeparatorChar))
            Else

            'il faut passer le ink en image:
            Dim gr As MemoryStream = New MemoryStream()
            'bytes bleu
            Dim bleu As Byte() = oInk.Ink.Save(Microsoft.Ink.PersistenceFormat.Gif)
            gr.Write(bleu, 0, bleu.Length)
                imageNoteBig = New Bitmap(gr)

            Dim newBitmap As Bitmap = New Bitmap(imageNoteBig.Width, imageNoteBig.Height)
            Dim rect As New Rectangle(Point.Empty, imageNoteBig.Size)

            ' Now get a Graphics object from the Bitmap. 
            Using thisGraphics As Graphics = Graphics.FromImage(newBitmap)
                ' clear
                thisGraphics.Clear(Color.White)
                ' Draw the scaled image onto it. 
                thisGraphics.DrawImageUnscaledAndClipped(imageNoteBig, rect)
            End Using
            gr.Close()
            gr.Dispose()
                imageNoteBig = newBitmap

                'Redimensionner

                Dim horizon As Double
                Dim vert As Double

                ' The thumbnail is scaled to keep the aspect ratio. For 400x200 (ratio 0.5 <
                ' 134/128) the width is 128 and the height 64. For 200x400 the height is 134 and
                ' the width 67.
                If (imageNoteBig.Size.Height / imageNoteBig.Size.Width) < (134 / 128) Then
                    horizon = 128
                    vert = (128 / imageNoteBig.Size.Width) * imageNoteBig.Size.Height
                Else
                    vert = 134
                    horizon = (134 / imageNoteBig.Size.Height) * imageNoteBig.Size.Width
                End If

                ' The Double values are converted to Integer through Point, so fractional sizes
                ' are rounded.
                imageNoteBig = New Bitmap(imageNoteBig, New Size(New Point(horizon, vert)))
        End If

            ' In ink mode the text is cleared, so a row never keeps both a text and a drawing.
            thumbsImages.ActiveRow.Cells("NoteBig").Value = oInk.Ink.Save(Microsoft.Ink.PersistenceFormat.InkSerializedFormat)
            thumbsImages.ActiveRow.Cells("NoteSmall").Value = imageNoteBig
            thumbsImages.ActiveRow.Cells("TextNote").Value = ""
        End If
    End Sub

    Private Sub TextNoteButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextNoteButton.Click
        If Not thumbsImages.ActiveRow Is Nothing Then
            ' Switching out of text mode discards typed text, so the user confirms first. An empty
            ' text or "Nouvelle note" does not count as typed text.
            If Me.TextNote.Text <> "" And Me.TextNote.Text <> "Nouvelle note" And TextNote.Visible Then
                Dim Message As New CustomDialog
                Message.Message.Text = "Vous avez déjà une note entrée au clavier, si vous passez au mode manuscrit, vous allez perdre cette note. Voulez-vous continuer?"
                Message.Xpic.Visible = False
                If Message.ShowDialog() = DialogResult.No Then
                    Exit Sub
                End If
            End If
            If Me.TextNoteButton.Appearance.Image = 1 Then
                TextNote.Visible = False
                Me.TextNoteButton.Appearance.Image = 0
            Else
                TextNote.Visible = True
                TextNote.Focus()
                ' Entering text mode starts with the placeholder text selected, so the first
                ' keystroke replaces it.
                TextNote.Text = "Nouvelle note"
                TextNote.SelectAll()
                Me.TextNoteButton.Appearance.Image = 1
            End If
        End If
    End Sub

    Private Sub Notes_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The grid fills the client height minus a 24-pixel margin scaled by DPI. For example 600
        ' - 24 × 1.25 = 570.
        thumbsImages.Size = New System.Drawing.Size(thumbsImages.Size.Width, CInt(Me.ClientSize.Height - 24 * dpiScaleGlob))
    End Sub
End Class
