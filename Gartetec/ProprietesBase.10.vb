' Implements the calculation sheet form. A variables grid is kept in step with UltraCalcManager1
' named references, and a formula editor's result feeds the selected activity's quantity. The form
' also has a units box and a three-layer photo panel. There are two exits: one imports the
' transferable activities into the active piece, and the other saves them as a new calculation
' sheet piece. Variable handlers build reference keys by escaping each parenthesis with a
' backslash, so create, update and remove all hit the same key. After a recalculation, the result
' is read back from ResultatFormuleText.Tag and copied into the single selected activity row.
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Collections.Generic
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Shared


Partial Public Class ProprietesBase
    Inherits System.Windows.Forms.Form


#Region "Code d'initialisation de la feuille de calcul"


    Private Sub FormuleText_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles FormuleText.EditorButtonClick

        ' The calc settings attached to ResultatFormuleText hold the formula the builder edits, so
        ' changing settings.Formula below changes what the calc manager evaluates.
        Dim settings As Infragistics.Win.UltraWinCalcManager.CalcSettings
        settings = UltraCalcManager1.GetCalcSettings(ResultatFormuleText)

        Dim formBuilder As CustomFormulaBuilder
        formBuilder = New CustomFormulaBuilder(settings)
        formBuilder.ultraCalcManager1 = Me.UltraCalcManager1

        ' Both conditions are evaluated because VB And does not short-circuit; the formula is
        ' applied only when the dialog returns OK and reports no syntax error.
        If ((formBuilder.ShowDialog() = Windows.Forms.DialogResult.OK) And (Not formBuilder.HasSyntaxError)) Then
            ' An empty formula produces no result, so Tag is reset to zero first; otherwise the
            ' ToString("N2") below would show the previous result.
            If formBuilder.Formula = "" Then
                ResultatFormuleText.Tag = 0D
            End If
            FormuleText.Text = formBuilder.Formula
            UltraToolTipManager1.SetUltraToolTip(FormuleText, New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(formBuilder.Formula, Infragistics.Win.ToolTipImage.Info, "", Infragistics.Win.DefaultableBoolean.[Default]))
            settings.Formula = formBuilder.Formula
            ' The calc manager is told the control changed before ReCalc, so the new formula is
            ' evaluated and its result lands in ResultatFormuleText.Tag, which is read on the next
            ' lines.
            UltraCalcManager1.NotifyValueChanged(ResultatFormuleText)
            UltraCalcManager1.ReCalc()
            ResultatFormuleText.Text = CType(ResultatFormuleText.Tag, Double).ToString("N2")
            ' The result and formula are copied only when exactly one activity is selected; with
            ' none or several, only the form fields change.
            If TableauActivites.Selected.Rows.Count = 1 Then
                TableauActivites.Selected.Rows(0).Cells("FormuleResultat").Value = ResultatFormuleText.Tag
                TableauActivites.Selected.Rows(0).Cells("Formule").Value = FormuleText.Text
                ajusterQuantite()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs after a variable cell is committed: it creates or refreshes the matching named
    ''' reference, recalculates, and refreshes the dependent quantities.
    ''' </summary>
    Private Sub DataVariables_CellDataUpdated(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinDataSource.CellDataUpdatedEventArgs) Handles DataVariables.CellDataUpdated
        'si on modifie la variable dans la part on modifie la calc manager reference correspondante s'il y en a une.
        If UltraCalcManager1.NamedReferences().Exists(CType(e.Row.GetCellValue("Description"), String).Replace("(", "\(").Replace(")", "\)")) Then
            ' The Valeur text becomes the reference's formula, so a value can itself be an
            ' expression over other variables.
            UltraCalcManager1.NamedReferences().Item(CType(e.Row.GetCellValue("Description"), String).Replace("(", "\(").Replace(")", "\)")).Formula = CType(e.Row.GetCellValue("Valeur"), String)
        ElseIf e.Row.GetCellValue("Description") <> "" Then
            'autrement si la chaine n'est pas vide on cree une referece
            Dim refN As New Infragistics.Win.UltraWinCalcManager.NamedReference(CType(e.Row.GetCellValue("Description"), String).Replace("(", "\(").Replace(")", "\)"), CType(e.Row.GetCellValue("Valeur"), String), "Feuille de calcul", e.Row.Index)
            ' New references get the category "Feuille de calcul", which
            ' DataVariables_CellDataUpdating checks before it agrees to remove one.
            UltraCalcManager1.NamedReferences.Add(refN)
        End If
        ' Recalculating after any variable change keeps the main formula result in
        ' ResultatFormuleText.Tag current.
        UltraCalcManager1.ReCalc()

        ResultatFormuleText.Text = CType(ResultatFormuleText.Tag, Double).ToString("N2")

        ' Only a change to the Valeur column, with exactly one activity selected, reruns
        ' ajusterQuantitePiece; renaming a variable only recalculates.
        If TableauActivites.Selected.Rows.Count = 1 And e.Column.Key = "Valeur" Then
            ajusterQuantitePiece(True)
        End If

        ' Marquer piece dirty
        If fenetrePrin.Pieces.ActiveNode IsNot Nothing Then
            DirectCast(fenetrePrin.Pieces.ActiveNode.Tag, Node).dirty = True
        End If

    End Sub

    ''' <summary>
    ''' Runs before a cell is committed, while the row still holds its old value, which is what lets
    ''' the old name be compared and removed.
    ''' </summary>
    Private Sub DataVariables_CellDataUpdating(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinDataSource.CellDataUpdatingEventArgs) Handles DataVariables.CellDataUpdating

        'Si l'usager vide compeltement la case on met un string correspondant au type de base
        If e.NewValue Is DBNull.Value Then
            If e.Column.Key = "Description" Then
                ' A cleared Description becomes "" and a cleared Valeur becomes "0", so later
                ' CType to String and the calc formula never see DBNull.
                e.NewValue = ""
            Else
                e.NewValue = "0"
            End If
        End If
        'on enlève la variable de calc manager si elle y est trouvée et si la case était precedement non vide et la case est videe, si et seulement si elle a été cree par la feuille de calcul (les reference se resteraient pas ajoute par le courriel car la category ne serait pas feuilles de calcul.
        If e.Column.Key = "Description" And e.NewValue <> e.Row.GetCellValue(e.Column.Key) And e.Row.GetCellValue(e.Column.Key) <> "" Then
            'avant de supprimer la variable on verifie qu'il n'y ait pas deux lignes qui on la même variable. Ainsi s'il y a deux lignes avec la meme variable et qu'on en enleve juste une, la variable ne sera pas supprime car il en reste encore utilisant une reference avec cette variable.
            Dim nbReference As Integer = 0
            ' Counts the grid rows whose escaped Description equals the old escaped name. Example:
            ' rows "L(m)" and "L(m)" give 2, so renaming one keeps the shared reference.
            For n As Integer = 0 To Me.TableauVariables.Rows.Count - 1
                If CType(Me.TableauVariables.Rows(n).Cells("Description").Value, String).Replace("(", "\(").Replace(")", "\)") = CType(e.Row.GetCellValue(e.Column.Key), String).Replace("(", "\(").Replace(")", "\)") Then
                    nbReference = nbReference + 1
                End If
            Next
            ' A count of one or less is treated as no other row still using the name.
            If nbReference <= 1 Then
                'si la catégorie a été crée dans la feuille de calcul on la supprime (Si une categorie a été crée par un courriel elle  ne sera pas détruite par la feuille de calcul car sa categorie serait "courriel" et non "Feuille de calcul"
                If UltraCalcManager1.NamedReferences().Item(CType(e.Row.GetCellValue(e.Column.Key), String).Replace("(", "\(").Replace(")", "\)")).Category = "Feuille de calcul" Then
                    UltraCalcManager1.NamedReferences.Remove(CType(e.Row.GetCellValue(e.Column.Key), String).Replace("(", "\(").Replace(")", "\)"))
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Filters keystrokes in the variables grid. A comma becomes a period, "[", "]", "\", the
    ''' double quote and "=" are refused, "/" is refused in Description, and a leading space is
    ''' refused in Description.
    ''' </summary>
    Private Sub TableauVariables_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TableauVariables.KeyPress
        'Si la personne appui sur la virgule une fois sur deux évènement se déclanchent et l'event est inscrit deux fois dans le texte, ce qui est bien. Le problème est qu'il y a un saut de ligne supplémentaire ajouté. Donc on envoie au vraiment premier event de l'editeur ,utilisant e, le ponit, et dans le suivant, c'est le saut de ligne supplémentaire désiré qui contient le point. Donc on vide la chaine commme cela il n'y a qu'un seul point qui s'ajoute et aussi un seul saut de ligne supplémentaire.

        If e.KeyChar = "," Then
            'on a besoin de vider le key char sinon il y aura un saut de ligne supplémentaire
            e.Handled = True
            ' SendKeys replays a period as a new keystroke, so it passes through this handler
            ' again and is accepted as an ordinary character.
            SendKeys.Send(".")
            Return
        End If
        ' These characters are blocked in every column. Square brackets also form the "[//" ...
        ' "]" wrapper built by getVariableAvecCrochets.
        If e.KeyChar = "]" Or e.KeyChar = "[" Or e.KeyChar = "\" Or e.KeyChar = """" Or e.KeyChar = "=" Then
            e.Handled = True
            Return
        End If
        If e.KeyChar = "/" Then
            If Me.TableauVariables.ActiveCell IsNot Nothing Then
                ' A slash is allowed in Valeur, where formulas divide, but not in a variable name.
                If Me.TableauVariables.ActiveCell.Column.Key = "Description" Then
                    e.Handled = True
                    Return
                End If
                e.Handled = False
            End If
        ElseIf e.KeyChar = " " Then
            If Me.TableauVariables.ActiveCell IsNot Nothing Then 'la premiere et derniere cellules sont considerees comme des cellules vides
                If Me.TableauVariables.ActiveCell.Column.Key = "Description" Then
                    ' SelStart = 0 means the caret is at the start of the name, so a name can
                    ' never begin with a space; spaces later in the name are accepted.
                    If Me.TableauVariables.ActiveCell.SelStart = 0 Then
                        e.Handled = True
                        Return
                    End If
                    e.Handled = False
                    Return
                End If
                e.Handled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the formula builder for one variable's value. The variable must be named first,
    ''' because its named reference is what the builder edits.
    ''' </summary>
    Private Sub ValeurAvecBouton_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles ValeurAvecBouton.EditorButtonClick

        Dim cell As UltraGridCell = CType(e.Context, UltraGridCell)

        If cell.Row.Cells("Description").Value <> "" Then
            ' The reference is created or synced with the current Valeur before the dialog opens,
            ' so the builder starts from the value shown in the cell.
            If UltraCalcManager1.NamedReferences().Exists(CType(cell.Row.Cells("Description").Value, String).Replace("(", "\(").Replace(")", "\)")) Then
                UltraCalcManager1.NamedReferences().Item(CType(cell.Row.Cells("Description").Value, String).Replace("(", "\(").Replace(")", "\)")).Formula = CType(cell.Row.Cells("Valeur").Value, String)
            Else
                Dim refN As New Infragistics.Win.UltraWinCalcManager.NamedReference(CType(cell.Row.Cells("Description").Value, String).Replace("(", "\(").Replace(")", "\)"), CType(cell.Row.Cells("Valeur").Value, String), "Feuille de calcul", cell.Row.Index)
                UltraCalcManager1.NamedReferences.Add(refN)
            End If

            Dim formBuilder As New CustomFormulaBuilder(UltraCalcManager1.NamedReferences.Item(CType(cell.Row.Cells("Description").Value, String).Replace("(", "\(").Replace(")", "\)")))
            formBuilder.ultraCalcManager1 = Me.UltraCalcManager1


            If formBuilder.ShowDialog() = Windows.Forms.DialogResult.OK And Not formBuilder.HasSyntaxError Then
                If formBuilder.Formula = "" Then
                    ' An empty formula is stored as "0", the same default
                    ' DataVariables_CellDataUpdating uses for a cleared value.
                    cell.Value = "0"
                Else
                    cell.Value = formBuilder.Formula
                End If
            End If

        Else
            MessageBox.Show("Vous devez donner d'abord une description de la variable")
        End If


    End Sub

#End Region

#Region "Code d'initialisation de l'unité de la formule"

    ''' <summary>
    ''' AfterCloseUp, KeyDown and Validated all copy the units text into the selected activity and
    ''' rerun ajusterQuantite, so a pick from the list, typing and leaving the box each update the
    ''' quantity.
    ''' </summary>
    Private Sub FormuleUnites_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles FormuleUnites.AfterCloseUp
        If Me.TableauActivites.Selected.Rows.Count = 1 Then
            TableauActivites.Selected.Rows(0).Cells("FormuleUnites").Value = FormuleUnites.Text
            ajusterQuantite()
        End If
    End Sub

    ''' <summary>
    ''' KeyDown fires before the key changes the text, so this copies the text as it was before the
    ''' keystroke; Validated later copies the final text.
    ''' </summary>
    Private Sub FormuleUnites_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FormuleUnites.KeyDown
        If Me.TableauActivites.Selected.Rows.Count = 1 Then
            TableauActivites.Selected.Rows(0).Cells("FormuleUnites").Value = FormuleUnites.Text
            ajusterQuantite()
        End If
    End Sub

    Private Sub FormuleUnites_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FormuleUnites.Validated
        If Me.TableauActivites.Selected.Rows.Count = 1 Then
            TableauActivites.Selected.Rows(0).Cells("FormuleUnites").Value = FormuleUnites.Text
            ajusterQuantite()
        End If
    End Sub


#End Region

#Region "Code d'initialisation des activités"


    ''' <summary>
    ''' Writes the selected row indices, then the active row index, into Label2. Example: rows 1 and
    ''' 3 selected with row 3 active gives "Seldx: 1Seldx: 3   actdx: 3".
    ''' </summary>
    Private Sub TableauActivites_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim i As Integer
        Label2.Text = ""
        For i = 0 To Me.TableauActivites.Selected.Rows.Count - 1
            Label2.Text = Label2.Text & "Seldx: " & Me.TableauActivites.Selected.Rows(i).Index.ToString
        Next

        If Me.TableauActivites.ActiveRow IsNot Nothing Then
            Label2.Text = Label2.Text & "   actdx: " & Me.TableauActivites.ActiveRow.Index.ToString
        End If

    End Sub

    Private Sub TableauActivites_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles TableauActivites.CellChange

        ' Only the Transferer checkbox is handled. Its row is selected and the activity totals are
        ' recomputed, then the active piece is marked as needing a save.
        If e.Cell.Column.Key = "Transferer" Then
            e.Cell.Row.Selected = True
            AjusteTotalActivites()
            'Marquer piece dirty
            If fenetrePrin IsNot Nothing Then
                If fenetrePrin.Pieces.ActiveNode IsNot Nothing Then
                    DirectCast(fenetrePrin.Pieces.ActiveNode.Tag, Node).dirty = True
                End If
            End If
        End If
    End Sub

#End Region

#Region "Code d'initialisation des photos"

    ''' <summary>
    ''' The placeholder image is drawn only when all three photo layers are empty. Each loaded and
    ''' checked layer is then drawn in order 1, 2, 3, so later layers paint over earlier ones.
    ''' </summary>
    Private Sub PanelPhotos_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelPhotos.Paint
        If PhotoPB1.Image Is Nothing And PhotoPB2.Image Is Nothing And PhotoPB3.Image Is Nothing Then
            ' Each image is centred horizontally in a 564-pixel-wide area scaled by dpiScaleGlob.
            ' Example: scale 1 and width 300 gives x = 282 - 150 = 132, with y always 0.
            Dim p As New Point(((564 * dpiScaleGlob) / 2) - (PhotoPBVide.Image.Width / 2), 0)
            e.Graphics.DrawImage(PhotoPBVide.Image, p)
        End If

        If PhotoPB1.Image IsNot Nothing And Me.PhotoCheck1.Checked Then
            Dim p As New Point(((564 * dpiScaleGlob) / 2) - (PhotoPB1.Image.Width / 2), 0)
            e.Graphics.DrawImage(PhotoPB1.Image, p)
        End If
        If PhotoPB2.Image IsNot Nothing And Me.PhotoCheck2.Checked Then
            Dim p As New Point(((564 * dpiScaleGlob) / 2) - (PhotoPB2.Image.Width / 2), 0)
            e.Graphics.DrawImage(PhotoPB2.Image, p)
        End If
        If PhotoPB3.Image IsNot Nothing And Me.PhotoCheck3.Checked Then
            Dim p As New Point(((564 * dpiScaleGlob) / 2) - (PhotoPB3.Image.Width / 2), 0)
            e.Graphics.DrawImage(PhotoPB3.Image, p)
        End If


    End Sub


    Private Sub PhotoBouton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhotoBouton1.Click
        ajouterImage(Me.PhotoPB1, Me.PhotoCheck1)
    End Sub
    Private Sub PhotoBouton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhotoBouton2.Click
        ajouterImage(Me.PhotoPB2, Me.PhotoCheck2)
    End Sub
    Private Sub PhotoBouton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhotoBouton3.Click
        ajouterImage(Me.PhotoPB3, Me.PhotoCheck3)
    End Sub


    ''' <summary>
    ''' Lets the user replace or clear one photo layer, then syncs its checkbox. The checkbox is
    ''' enabled and checked exactly when the PictureBox holds an image.
    ''' </summary>
    Public Sub ajouterImage(ByRef pb As PictureBox, ByRef photocheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor)

        Dim fenetreOpenScreen As New OpenFileDialog()
        'On met soit le repertoire récent si changements des photos dans la fenetre soit le rep des photos de la piece selectionnée si changements dans le tree
        If repertoirePhotosW = "" Then
            fenetreOpenScreen.InitialDirectory = repertoireRecent
        Else
            fenetreOpenScreen.InitialDirectory = repertoirePhotosW
        End If
        fenetreOpenScreen.Filter = "Images (*.jpg;*.gif;*.tif;*.bmp; *.png)|*.jpg;*.gif;*.tif;*.bmp;*.png"
        fenetreOpenScreen.Title = "Choisir un schéma"

        If fenetreOpenScreen.ShowDialog() = DialogResult.OK Then
            imageFromFichier(fenetreOpenScreen.FileName, pb)
            repertoirePhotosW = Path.GetDirectoryName(fenetreOpenScreen.FileName)
        Else
            ' Cancelling the file dialog on a layer that already has an image asks whether to
            ' clear it; cancelling on an empty layer changes nothing.
            If pb.Image IsNot Nothing Then
                Dim customDialogBox2 As New CustomDialog()
                customDialogBox2.Xpic.Visible = False
                customDialogBox2.Message.Text = "Voulez-vous effacer l'image qui était auparavant sur cette couche?"

                If customDialogBox2.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                    pb.Image = Nothing
                End If
            End If
        End If

        If pb.Image Is Nothing Then
            photocheck.Checked = False
            photocheck.Enabled = False
        Else
            photocheck.Checked = True
            photocheck.Enabled = True
        End If
        ' imageModifiee is set on every path, including a cancel that changed nothing.
        imageModifiee = True
        PanelPhotos.Refresh()

    End Sub
    ''' <summary>
    ''' Loads a file, applies a 90 or 270 degree EXIF rotation, and scales it to fit 564 by 355
    ''' while keeping proportions. On any exception it shows an error and leaves pb unchanged.
    ''' </summary>
    Private Sub imageFromFichier(ByVal nomFichier As String, ByRef pb As PictureBox)

        'Charges a valid image from a given filename

        Dim photo As Image
        Dim orientation As String

        Try

            photo = Image.FromFile(nomFichier)

            ' reading exif data to get orientation
            Dim propItems As Imaging.PropertyItem() = photo.PropertyItems
            For Each propItem As Imaging.PropertyItem In propItems
                ' Tag 0x112 is the standard EXIF orientation entry. Its first 16-bit value selects
                ' one of the eight named cases; anything else is "unknown".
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


            'Checks the orientation, and flips the image if necessary
            If orientation = "rotate 90" Then
                photo.RotateFlip(RotateFlipType.Rotate90FlipNone)
            ElseIf orientation = "rotate 270" Then
                photo.RotateFlip(RotateFlipType.Rotate270FlipNone)
            End If

            Dim width, height As Double
            ' The threshold equals 355 / 564. Flatter images are fitted to width: 1000 x 500 gives
            ' ratio 0.5, so 564 x 282. Others are fitted to height: 800 x 800 gives 355 x 355.
            If Convert.ToDouble(photo.Size.Height / photo.Size.Width) < 0.6294326241134752 Then
                width = 564
                height = (564 / Convert.ToDouble(photo.Size.Width)) * Convert.ToDouble(photo.Size.Height)
            Else
                height = 355
                width = (355 / Convert.ToDouble(photo.Size.Height)) * Convert.ToDouble(photo.Size.Width)
            End If

            Dim newImage As Bitmap
            ' Copying into a new Bitmap before disposing the original releases the file, which
            ' Image.FromFile keeps open while its image is alive.
            newImage = New Bitmap(photo, width, height)

            photo.Dispose()
            pb.Image = newImage

        Catch exc As Exception

            MessageBox.Show("Erreur lors de l'ouverture du fichier", "Fichier invalide", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Toggling a layer's visibility repaints the panel and flags the photos as changed, as do the
    ''' other two handlers.
    ''' </summary>
    Private Sub PhotoCheck1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        PanelPhotos.Refresh()
        imageModifiee = True
    End Sub

    Private Sub PhotoCheck2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        PanelPhotos.Refresh()
        imageModifiee = True
    End Sub
    Private Sub PhotoCheck3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        PanelPhotos.Refresh()
        imageModifiee = True
    End Sub

#End Region


#Region "Enregistrement"

#Region "Sauvegarde des variables et transfert de variables et d'activité"
    ''' <summary>
    ''' Imports the transferable activities into the active piece of the real main window. It first
    ''' saves this sheet's grid into its own node. New rows are inserted just after the target
    ''' grid's active row, or at the top when there is none.
    ''' </summary>
    Private Sub OKFeuilleCalcul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKFeuilleCalcul.Click

        CType(fenetrePrin, MainFCalcul).vraieFenetrePrin.resetFiltre()
        facade.setListeActivites(DirectCast(fenetrePrin.Pieces.ActiveNode.Tag, Node).Activites, Me.TableauActivites)

        Dim activ As New ArrayList
        ' stripperFormuleEnleverNonTransf fills activ with the activities to send, so an empty
        ' list skips the loop and leaves the target grid's quantities alone.
        stripperFormuleEnleverNonTransf(activ)
        Dim inc As Integer = 0

        'montre une Bouton d'tertion---------------------
        pb.Message.Text = "Importation en cours..."
        pb.UltraProgressBar1.Value = 0
        pb.Show()
        Application.DoEvents()
        'montre une Bouton d'tertion---------------------
        pb.UltraProgressBar1.Value = 0

        ' DX is the insertion index. Example: active row index 2 gives DX = 3, three activities go
        ' to 3, 4 and 5, and DX ends at 6.
        Dim DX As Integer = 0
        If CType(fenetrePrin, MainFCalcul).vraieFenetreProprietesPiece.TableauActivites.ActiveRow IsNot Nothing Then
            DX = CType(fenetrePrin, MainFCalcul).vraieFenetreProprietesPiece.TableauActivites.ActiveRow.Index + 1
        End If

        For i As Integer = 0 To activ.Count - 1
            Dim v As Integer


            ' Each step adds 100 / count, rounded when assigned to an Integer, and is capped at
            ' 91. Example: three activities give 33, 66, then 99, which is capped to 91.
            v = pb.UltraProgressBar1.Value + 100 / activ.Count
            If v > 91 Then v = 91
            pb.UltraProgressBar1.Value = v

            facade.importerActivite(DirectCast(CType(fenetrePrin, MainFCalcul).vraieFenetrePrin.Pieces.ActiveNode.Tag, Node).Activites, DX, CType(activ(i), activiteSimple), CType(fenetrePrin, MainFCalcul).vraieFenetrePrin.nextNoActivite)
            CType(fenetrePrin, MainFCalcul).vraieFenetrePrin.ajusteFiltre(CType(activ(i), activiteSimple).categItem, 1)
            ' Each imported activity uses the current nextNoActivite and then increments it, so
            ' numbers stay unique across imports.
            CType(fenetrePrin, MainFCalcul).vraieFenetrePrin.nextNoActivite += 1
            DX += 1
            inc += 1
        Next

        pb.Hide()

        If inc > 0 Then CType(fenetrePrin, MainFCalcul).vraieFenetreProprietesPiece.ajusterQuantitePiece(False)

        ' Every row in the target grid is deselected, so only the row activated below stays
        ' selected.
        For c As Integer = 0 To CType(fenetrePrin, MainFCalcul).vraieFenetreProprietesPiece.TableauActivites.Selected.Rows.Count - 1
            CType(fenetrePrin, MainFCalcul).vraieFenetreProprietesPiece.TableauActivites.Selected.Rows(c).Selected = False
        Next

        ' DX - 1 is the last inserted row; in the example above that is row 5. The bounds check
        ' skips activation if that index is past the grid's end.
        If DX <> 0 And DX - 1 < CType(fenetrePrin, MainFCalcul).vraieFenetreProprietesPiece.TableauActivites.Rows.Count Then
            CType(fenetrePrin, MainFCalcul).vraieFenetreProprietesPiece.TableauActivites.Rows(DX - 1).Activate()
            'je rajoute cette ligne la car sinon l'activité apres le transfert n'est plus activé si DX > 0.
            CType(fenetrePrin, MainFCalcul).vraieFenetreProprietesPiece.TableauActivites.Rows(DX - 1).Selected = True

        End If

        fenetrePrin.Close()


    End Sub
#End Region


#Region "Enregistrement dans la barre de calcul"


    ''' <summary>
    ''' Saves the transferable activities as a new, hidden "Feuille de calcul" piece, after asking
    ''' for a name. The piece is added both to the first group of BarreCalcul and under the first
    ''' root node of Pieces, with nextNoPiece as the shared key.
    ''' </summary>
    Private Sub OKFeuilleCalculBarre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKFeuilleCalculBarre.Click

        If fenetrePrin.Pieces.ActiveNode IsNot Nothing Then
            ' The grid is saved into the current node before the dialog, so this sheet keeps its
            ' activities even if the name dialog is cancelled.
            facade.setListeActivites(DirectCast(fenetrePrin.Pieces.ActiveNode.Tag, Node).Activites, Me.TableauActivites)
            Dim dialogueNom As New NomFCalcul
            dialogueNom.NomText.Text = fenetrePrin.Pieces.ActiveNode.Text

            If dialogueNom.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Dim activ As New ArrayList
                stripperFormuleEnleverNonTransf(activ)

                'Ajout dans la barre de calcul
                Dim itemAjout As New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
                With CType(fenetrePrin, MainFCalcul).vraieFenetrePrin
                    itemAjout.Text = dialogueNom.NomText.Text
                    ' The explorer item key and the tree node key both use nextNoPiece before it
                    ' is incremented below, which is how the bar item matches its piece.
                    itemAjout.Key = .nextNoPiece
                    CType(fenetrePrin, MainFCalcul).vraieFenetrePrin.BarreCalcul.Groups(0).Items.Add(itemAjout)
                End With

                Dim newNodeFenetre As New Infragistics.Win.UltraWinTree.UltraTreeNode(CType(fenetrePrin, MainFCalcul).vraieFenetrePrin.nextNoPiece)
                newNodeFenetre.Visible = False

                'Ajout à l'arbre hiéraechique
                With CType(fenetrePrin, MainFCalcul).vraieFenetrePrin
                    newNodeFenetre.Text = dialogueNom.NomText.Text

                    Dim newNode As New Node
                    newNode.Dimensions = New ArrayList
                    newNode.listeMurs = New ArrayList
                    newNode.dirty = True
                    newNode.Nom = dialogueNom.NomText.Text
                    newNode.NoPiece = .nextNoPiece
                    newNode.NoParent = 0
                    newNode.Type = "Feuille de calcul"
                    newNodeFenetre.DataKey = "Feuille de calcul"
                    newNode.Activites = activ
                    newNode.Couleur = "Jaune"
                    newNodeFenetre.Tag = newNode


                    .Pieces.Nodes(0).Nodes.Add(newNodeFenetre)
                    CType(fenetrePrin, MainFCalcul).vraieFenetrePrin.nextNoPiece += 1

                    .UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True
                End With
                fenetrePrin.Close()
            End If

        End If

    End Sub
#End Region

#End Region

#Region "Mise en forme des variables"
    ''' <summary>
    ''' Removes spaces just after "[//" and just before "]" in a reference. Example: "[//  Longueur
    ''' ]" becomes "[//Longueur]". Spaces inside the name are kept.
    ''' </summary>
    Private Function stripEspacesNomVariable(ByVal nom As String) As String

        Dim cor As New Regex("\[// +")
        Dim cor2 As New Regex(" +\]")

        nom = cor.Replace(nom, "[//")
        nom = cor2.Replace(nom, "]")

        Return nom

    End Function

    ''' <summary>
    ''' Wraps a variable name in "[//" and "]", replacing each parenthesis with the backslash
    ''' sequence in the literal. Example: "L(m)" becomes "[//L\\\(m\\\)]".
    ''' </summary>
    Private Function getVariableAvecCrochets(ByVal nomVariable As String) As String
        Return "[//" & nomVariable.Replace("(", "\\\(").Replace(")", "\\\)") & "]"
    End Function


#End Region


End Class
