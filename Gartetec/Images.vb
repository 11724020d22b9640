' Lets the user view, add, replace, describe and delete the pictures of one owner, identified by
' idProprietaireImages and typeImages, in a thumbnail grid with a large preview. Showing the form
' loads the rows through facade.getImages, and closing it saves them through facade.modifierImages
' before clearing them. New pictures come from the clipboard or a multi-select file dialog. Each
' one first gets a grid row holding template placeholder pictures, then AddImage fills that row
' with copies sized by resizeImages. WndProc sends one message to the file dialog's file list each
' time premierSendMessage is re-armed.
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel

Partial Public Class Images
    Dim lastdialoghandle As IntPtr
    Public nomProprietaireImages As String
    Public idProprietaireImages As String
    Public typeImages As String
    ''' <summary>
    ''' Must be set before the form becomes visible, since loadImages uses it on every show and
    ''' saveImages on every close.
    ''' </summary>
    Public facade As FacadeControleur
    ''' <summary>
    ''' Set on closing to the small picture of the first row; left as it was when there are no rows.
    ''' </summary>
    Public imagePreview As Drawing.Bitmap
    ''' <summary>
    ''' Optional; when set, its active node's path becomes the default description of pictures added
    ''' through AjoutImage.
    ''' </summary>
    Public fenetrePrin As MainBase
    ''' <summary>
    ''' Makes WndProc act only once; GetImagesFromFileDialog sets it back to True just before
    ''' showing its dialog.
    ''' </summary>
    Dim premierSendMessage As Boolean = True

    Public Declare Auto Function SendMessage Lib "user32" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function FindWindowExA Lib "User32" (ByVal hwnd As IntPtr, ByVal after As Integer, ByVal className As String, ByVal title As String) As IntPtr

    Public Sub New()
        InitializeComponent()
        AddHandler TransfererPhotos.LinkClicked, AddressOf TransfererPhotos_LinkClicked
    End Sub

    'Methode utilisee pour afficher tous les fichiers dans la boite d'ouverture
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
        ' The base WndProc always runs first. The extra step only runs while the form is enabled
        ' and the flag is set, on message 289, whose LParam is taken as the dialog's handle.
        If Me.Enabled = True And m.Msg = 289 And premierSendMessage = True Then
            Dim handle As IntPtr = m.LParam 'get the handle of the open dialog box
            If handle.Equals(lastdialoghandle) = False Then ' For every new dialog box, send the view param
                Dim num As Integer = &H111, hParent As IntPtr = handle
                ' The message goes to the dialog's child of class SHELLDLL_DefView with wParam
                ' &H702D. The flag is then cleared, so later messages of this kind are ignored
                ' until it is re-armed.
                Dim hChild As IntPtr = FindWindowExA(hParent, 0, "SHELLDLL_DefView", "")
                SendMessage(hChild, num, &H702D, 0)
                premierSendMessage = False
            End If
        End If
    End Sub

    Private Sub thumbsImages_AfterRowActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles thumbsImages.AfterRowActivate
    End Sub

    Private Sub thumbsImages_AfterSelectChange(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles thumbsImages.AfterSelectChange
        ' Exactly one selected row fills the description box and preview from its Description and
        ' ImageBig cells. Zero or several selected rows reset both and disable them, so an edit
        ' never targets more than one row.
        If thumbsImages.Selected.Rows.Count() = 1 Then
            DescriptionText.Text = thumbsImages.Selected.Rows.Item(0).Cells.Item("Description").Value
            PictureBox1.Image = thumbsImages.Selected.Rows.Item(0).Cells.Item("ImageBig").Value
            DescriptionText.Enabled = True
            PictureBox1.Enabled = True
        Else
            DescriptionText.Text = "Description"
            PictureBox1.Image = Nothing
            DescriptionText.Enabled = False
            PictureBox1.Enabled = False
        End If

    End Sub

    Private Sub DescriptionText_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescriptionText.Validated
        If thumbsImages.Selected.Rows.Count() = 1 Then
            ' Writes the edited text back only when exactly one row is selected, the same rule
            ' that enables the box.
            thumbsImages.Selected.Rows.Item(0).Cells.Item("Description").Value = DescriptionText.Text
        End If
    End Sub

    Private Sub AjoutImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AjoutImage.Click
        ' Stays True unless a clipboard picture is added. A cancelled GerImage, a clipboard
        ' without a bitmap or a failed clipboard read all fall through to the file dialog.
        Dim fromFileDialog As Boolean = 1

        Dim description As String = "Description"

        ' The default description is the active node's full path without the "Projet global / "
        ' prefix, so "Projet global / Cuisine / Mur" gives "Cuisine / Mur". Without fenetrePrin or
        ' an active node it stays "Description".
        If fenetrePrin IsNot Nothing Then
            If fenetrePrin.Pieces.ActiveNode IsNot Nothing Then
                description = fenetrePrin.Pieces.ActiveNode.FullPath.Replace("Projet global / ", "")
            End If
        End If

        Dim iDatOb As IDataObject = Clipboard.GetDataObject()  ' Get data object from clipboard

        Dim newimage As System.Drawing.Image
        ' Off Windows an empty clipboard gives no data object.
        If iDatOb IsNot Nothing AndAlso iDatOb.GetDataPresent(DataFormats.Bitmap) Then
            Dim dialog As New GerImage 'Collage du contenu du presse-papier
            If dialog.ShowDialog() = DialogResult.OK Then
                ' A row with placeholder pictures is added first so AddImage can target the last
                ' grid row. If loading fails, that row keeps the placeholders.
                ' A picture's file is opened by libgdiplus, past MONO_IOMAP: its path takes this system's separator.
                listeImages.Rows.Add(New Object() {New Drawing.Bitmap((currentDirectory & "\templates\aucunephotosmall.jpg").Replace("\", IO.Path.DirectorySeparatorChar)), New Drawing.Bitmap((currentDirectory & "\templates\aucunephotobig.jpg").Replace("\", IO.Path.DirectorySeparatorChar)), description})
                Try
                    newimage = Clipboard.GetImage
                    AddImage(newimage, thumbsImages.Rows(thumbsImages.Rows.Count - 1))
                    fromFileDialog = 0
                    ' Cleared only after a successful add, so the same picture is not offered
                    ' again on the next click.
                    Clipboard.Clear()
                Catch
                    MessageBox.Show("Impossible d'obtenir l'image du presse-papiers, vous pouvez réessayer de copier l'image source.")
                End Try
            End If
        End If

        If (fromFileDialog) Then
            GetImagesFromFileDialog(description)
        End If

        'On seleciton le dernier
        For Each row As UltraGridRow In thumbsImages.Selected.Rows
            row.Selected = False
        Next
        ' Ends with only the last row selected and active, which is the newest picture when one
        ' was added, so AfterSelectChange shows it.
        If thumbsImages.Rows.Count() > 0 Then
            thumbsImages.Rows(thumbsImages.Rows.Count() - 1).Activate()
            thumbsImages.Rows(thumbsImages.Rows.Count() - 1).Selected = True
        End If
    End Sub


    ''' <summary>
    ''' The camera's storage shows in the file dialog, where its photos are picked like any others.
    ''' </summary>
    Private Sub TransfererPhotos_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        GetImagesFromFileDialog("Description")
    End Sub

    Private Sub GetImagesFromFileDialog(ByVal description As String)
        Dim newimage As System.Drawing.Image
        Dim ajoutImageCar As New OpenFileDialog

        'repertoire par defaut de l'aj d'un image si il y a pas d'info de enreg
        If repertoirePhotos <> "" Then
            ' When it is not empty, repertoirePhotos, the folder remembered from the previous
            ' pick, takes precedence over repertoireRecent.
            ajoutImageCar.InitialDirectory = repertoirePhotos
        Else
            ajoutImageCar.InitialDirectory = repertoireRecent
        End If
        ajoutImageCar.Multiselect = True
        ajoutImageCar.Filter = "Photos (*.jpg;*.gif;*.tif;*.bmp;*.png)|*.jpg;*.gif;*.tif;*.bmp;*.png"
        ajoutImageCar.Title = "Sélection des photos"


        ' use last valid dialog handle when openning a new file dialog
        premierSendMessage = True
        If ajoutImageCar.ShowDialog() = Windows.Forms.DialogResult.OK Then
            For Each selectedFile As String In ajoutImageCar.FileNames
                ' Each picked file gets its own placeholder row. A file that fails to load leaves
                ' its row with the placeholders, and the loop goes on to the next file.
                listeImages.Rows.Add(New Object() {New Drawing.Bitmap((currentDirectory & "\templates\aucunephotosmall.jpg").Replace("\", IO.Path.DirectorySeparatorChar)), New Drawing.Bitmap((currentDirectory & "\templates\aucunephotobig.jpg").Replace("\", IO.Path.DirectorySeparatorChar)), description})
                Try
                    newimage = Drawing.Image.FromFile(selectedFile)
                    AddImage(newimage, thumbsImages.Rows(thumbsImages.Rows.Count - 1))
                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'ouverture de l'image. Le format n'est probablement pas supporté.")
                End Try
            Next
            If ajoutImageCar.FileNames.Length > 0 Then
                repertoirePhotos = ""
                ' Rebuilds the folder of the first file by joining every backslash-separated part
                ' but the last, each followed by a backslash. For example, "C:\Photos\a.jpg"
                ' splits into three parts, i runs from 0 to 1, and the result is "C:\Photos\".
                For i As Integer = 0 To ajoutImageCar.FileNames(0).Split("\").Length - 2
                    repertoirePhotos &= ajoutImageCar.FileNames(0).Split("\")(i) & "\"
                Next
            End If
        End If

    End Sub

    Private Sub SupprImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupprImage.Click
        If thumbsImages.Selected.Rows.Count() > 0 Then
            Dim customForm As New CustomDialog
            customForm.Message.Text = "Voulez-vous vraiment supprimer ces images?"
            customForm.ShowDialog()

            If customForm.DialogResult = Windows.Forms.DialogResult.Yes Then
                ' The count is read once before the loop. Index 0 is deleted every time, relying
                ' on each delete removing that row from the selection.
                For i As Integer = 0 To thumbsImages.Selected.Rows.Count - 1
                    thumbsImages.Selected.Rows.Item(0).Delete(False)
                Next


                ' Uses listeImages, not the grid, to decide whether the editors stay enabled.
                If listeImages.Rows.Count() = 0 Then
                    DescriptionText.Enabled = False
                    PictureBox1.Enabled = False
                    PictureBox1.Image = Nothing
                Else
                    DescriptionText.Enabled = True
                    PictureBox1.Enabled = True
                End If

            End If
            ' Runs whether or not the deletion was confirmed, leaving only the last row selected
            ' and active.
            For Each row As UltraGridRow In thumbsImages.Selected.Rows
                row.Selected = False
            Next
            If thumbsImages.Rows.Count() > 0 Then
                thumbsImages.Rows(thumbsImages.Rows.Count() - 1).Activate()
                thumbsImages.Rows(thumbsImages.Rows.Count() - 1).Selected = True
            End If

        End If
    End Sub


    ' Resize image
    Public Shared Sub resizeImages(ByRef imageOrig As Drawing.Image, ByRef outImageSmall As Drawing.Bitmap, ByRef outImageBig As Drawing.Bitmap)

        Dim orientation As String

        ' Scans the picture's properties for id 0x112, compared as the lowercase hex string "112".
        ' The first two bytes of its value give an orientation code from 1 to 8, which is mapped
        ' to a name.
        For Each propItem As System.Drawing.Imaging.PropertyItem In imageOrig.PropertyItems
            'Find the Camera Orientation 
            If propItem.Id.ToString("x") = "112" Then
                Select Case BitConverter.ToInt16(propItem.Value, 0)
                    Case 1
                        orientation = "normal"
                    Case 2
                        orientation = "flip horizontal"
                    Case 3
                        orientation = "rotate 180"
                    Case 4
                        orientation = "flip vertical"
                    Case 5
                        orientation = "transpose"
                    Case 6
                        orientation = "rotate 90"
                    Case 7
                        orientation = "transverse"
                    Case 8
                        orientation = "rotate 270"
                    Case Else
                        orientation = "unknown"
                End Select
            End If
        Next

        ' Only the three rotations are undone. The flip, transpose and transverse codes get a
        ' name, but the picture is left as it is.
        If orientation = "rotate 90" Then
            imageOrig.RotateFlip(Drawing.RotateFlipType.Rotate90FlipNone)
        ElseIf orientation = "rotate 270" Then
            imageOrig.RotateFlip(Drawing.RotateFlipType.Rotate270FlipNone)
        ElseIf orientation = "rotate 180" Then
            imageOrig.RotateFlip(Drawing.RotateFlipType.Rotate180FlipNone)
        End If

        'Resize
        Dim tailleX As Double
        Dim tailleY As Double
        ' Pictures wider than 4:3 get width 512 and a proportional height; all others get height
        ' 384 and a proportional width. For example, 1920x1080 has ratio 0.5625 and becomes
        ' 512x288, while 4000x3000 has exactly 0.75 and becomes 512 wide by 384 high.
        If Convert.ToDouble(imageOrig.Size.Height) / Convert.ToDouble(imageOrig.Size.Width) < 0.75 Then
            tailleX = 512
            tailleY = (512 / Convert.ToDouble(imageOrig.Size.Width)) * Convert.ToDouble(imageOrig.Size.Height)
        Else
            tailleY = 384
            tailleX = (384 / Convert.ToDouble(imageOrig.Size.Height)) * Convert.ToDouble(imageOrig.Size.Width)
        End If

        outImageBig = New Drawing.Bitmap(imageOrig, CInt(tailleX), CInt(tailleY))
        ' The thumbnail is a quarter of the big size on each side, such as 128x72 for 512x288.
        ' Both are drawn from the rotated original, which is then disposed, so callers must not
        ' use imageOrig afterwards.
        outImageSmall = New Drawing.Bitmap(imageOrig, CInt(tailleX / 4), CInt(tailleY / 4))
        imageOrig.Dispose()

    End Sub

    ''' <summary>
    ''' Fills the row's ImageBig and ImageSmall cells with resized copies. A Nothing row still goes
    ''' through resizing but stores nothing, and any failure is shown here instead of reaching the
    ''' caller.
    ''' </summary>
    Private Sub AddImage(ByRef imageToAdd As System.Drawing.Image, ByRef rangeeImage As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Dim imageBig As System.Drawing.Bitmap
        Dim imageSmall As System.Drawing.Bitmap

        Try
            resizeImages(imageToAdd, imageSmall, imageBig)

            If rangeeImage IsNot Nothing Then
                rangeeImage.Cells("ImageBig").Value = imageBig
                rangeeImage.Cells("ImageSmall").Value = imageSmall
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'ouverture du fichier", "Fichier invalide", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Replaces the picture of the single selected row in place, keeping its description, then
        ' refreshes the preview from the new ImageBig cell.
        If thumbsImages.Selected.Rows.Count() = 1 Then
            OpenFileDialog1.InitialDirectory = repertoireRecent
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    Dim newimage As System.Drawing.Image = Drawing.Image.FromFile(OpenFileDialog1.FileName)
                    AddImage(newimage, thumbsImages.Selected.Rows.Item(0))
                    PictureBox1.Image = thumbsImages.Selected.Rows.Item(0).Cells.Item("ImageBig").Value

                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'ouverture de l'image. Le format n'est probablement pas supporté.")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The save runs before the rows are cleared, so modifierImages receives the current list. The
    ''' first row's thumbnail is kept in imagePreview for the caller.
    ''' </summary>
    Private Sub frmImages_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'sauvegarde automatique des images lors de la fermeture de la fenetre
        saveImages()


        If listeImages.Rows.Count() > 0 Then
            Me.imagePreview = listeImages.Rows(0).GetCellValue("ImageSmall")
        End If

        'vidage du cache
        listeImages.Rows.Clear()

        If Me.Owner IsNot Nothing Then Me.Owner.Focus()

        ' For "Division" owners the close is cancelled and the form hidden instead, so the same
        ' instance can be shown again. Hiding also raises VisibleChanged, which clears the rows
        ' again.
        If typeImages = "Division" Then
            e.Cancel = True
            Me.Hide()
        End If

    End Sub

    Private Sub frmImages_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Every show reloads the rows from the facade and every hide empties the grid, so rows
        ' never carry over from one showing to the next.
        If Me.Visible Then
            loadImages()
        Else
            'vidage du cache
            listeImages.Rows.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Titles the window with the type and owner name, clears the preview, and fills listeImages
    ''' for the owner. It then selects the first grid row, which raises AfterSelectChange to fill
    ''' the preview.
    ''' </summary>
    Public Sub loadImages()
        Me.Text = "Visionner les Images (" & typeImages & ": " & nomProprietaireImages & ")"
        PictureBox1.Image = Nothing

        facade.getImages(idProprietaireImages, typeImages, listeImages)
        If listeImages.Rows.Count > 0 Then
            thumbsImages.Rows(0).Selected = True
        End If
    End Sub

    Public Sub saveImages()
        facade.modifierImages(idProprietaireImages, typeImages, listeImages)
    End Sub

End Class
