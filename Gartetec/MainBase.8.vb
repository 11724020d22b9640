' Refreshes every support view when a node of the Pieces tree becomes active. In the base form it
' rebuilds the dimensions grid from the node's dimension list, builds a feet-and-inches copy of
' it, and loads the surface and length totals into fields and into the calculator's named
' references. In MainFCalcul it loads the node's variables into the property window and turns them
' into named references, next to the area and length references built from the fields' current
' values. Both paths then load activities, set the window title through ajusteTitreFenProp, and
' restyle the Photos and Notes buttons. They also pass the images and notes windows to the new
' node after saving what those windows held. AjoutDivision_Click opens the floating add pane and
' preselects a type for the active node; the activation handler calls it again while that pane is
' open.
Imports Infragistics.Win

Partial Public Class MainBase
    Inherits System.Windows.Forms.Form

    '#############################################################
    'Initialisation des fenêtres support (Taches, notes..)
    '#############################################################

#Region "Metres carres et lineaires"

    Sub Pieces_AfterActivate(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTree.NodeEventArgs) Handles Pieces.AfterActivate
        ' In MainFCalcul the node's variables are copied into DataVariables first, because the
        ' named-reference loop further down reads those rows.
        If Me.GetType() Is GetType(MainFCalcul) Then
            facade.getVariables(fenetreProprietesPiece.DataVariables, Pieces.ActiveNode.Tag.Variables)
            fenetreProprietesPiece.imageModifiee = False
        End If

        ' Costs and details are cleared on every activation, including a Nothing node or the
        ' "corrigeBug" key, so no values from the previous node remain on screen.
        fenetreProprietesPiece.DataCouts.Rows.Clear()

        fenetreProprietesPiece.clearDetails()

        ' While the add pane is open, calling its click handler again re-runs the type
        ' preselection for the node just activated.
        If UltraDockManager1.ControlPanes.Item("FloatingAjoutDivision").Closed = False Then
            AjoutDivision_Click(Nothing, Nothing)
        End If

        ' A Nothing node or the "corrigeBug" key skips the whole refresh; only the clearing above
        ' and the MainFCalcul focus step at the end still run.
        If e.TreeNode IsNot Nothing AndAlso e.TreeNode.Key <> "corrigeBug" Then

            Dim nodeTag As Node = e.TreeNode.Tag

            ' The base form takes its measures from the node itself; MainFCalcul does not refresh
            ' the dimension grids or the fields read below.
            If Me.GetType() IsNot GetType(MainFCalcul) Then
                ScreenShotShape.Image = CType(e.TreeNode.Tag, Node).ScreenShotForme
                ScreenShotShape.Refresh()

                Dimensions.Rows.Clear()
                ' Each dimension entry becomes one row: a blank first cell, then length, width,
                ' height, interior walls and offset rounded to 5 decimals. ajusteTitreFenProp
                ' reads cells 1 to 3 of the first row, so this column order matters. If Dimensions
                ' is Nothing the grid stays empty.
                With CType(e.TreeNode.Tag, Node)
                    If .Dimensions IsNot Nothing Then
                        Dim cpt As Integer = 0
                        For cpt = 0 To .Dimensions.Count - 1
                            Dimensions.Rows.Add({"", Math.Round(CType(.Dimensions(cpt), longLargHaut).longueur, 5), Math.Round(CType(.Dimensions(cpt), longLargHaut).largeur, 5), Math.Round(CType(.Dimensions(cpt), longLargHaut).hauteur, 5), Math.Round(CType(.Dimensions(cpt), longLargHaut).mursInt, 5), Math.Round(CType(.Dimensions(cpt), longLargHaut).decalage, 5)})
                        Next
                    End If
                End With

                ' These fields are read later by updateResultatsEtAju and by the named references
                ' below.
                PlancherVal = nodeTag.SurfacePlancher
                PlafondVal = nodeTag.SurfacePlafond
                MursVal = nodeTag.SurfaceMurs
                PerimetreVal = nodeTag.Perimetre
                ' In graphic mode, height and wall lengths come from the node's graphic values.
                ' Otherwise interior walls are summed over every dimension entry, and height takes
                ' the last entry's value. For example, entries with interior walls 3 and 4.5 and
                ' heights 8 and 9 give mursIntVal 7.5 and hauteurVal 9. With an empty list,
                ' hauteurVal keeps its previous value.
                If CType(Pieces.ActiveNode.Tag, Node).ModeGraphique Then
                    hauteurVal = CType(Pieces.ActiveNode.Tag, Node).HauteurGraphique
                    mursIntVal = CType(Pieces.ActiveNode.Tag, Node).MursIntGraphique
                    mursInsonoVal = CType(Pieces.ActiveNode.Tag, Node).MursInsono
                    mursIsolVal = CType(Pieces.ActiveNode.Tag, Node).MursIsol
                Else
                    mursIntVal = 0
                    mursInsonoVal = 0
                    mursIsolVal = 0
                    For cpt As Integer = 0 To CType(Pieces.ActiveNode.Tag, Node).Dimensions.Count - 1
                        mursIntVal += CType(CType(Pieces.ActiveNode.Tag, Node).Dimensions(cpt), longLargHaut).mursInt
                        hauteurVal = CType(CType(Pieces.ActiveNode.Tag, Node).Dimensions(cpt), longLargHaut).hauteur
                    Next
                End If

                ' The node's adjustments are placed on the controls' Tag before
                ' updateResultatsEtAju runs.
                aju_surfacePlancher.Tag = nodeTag.AjustementPlancher
                aju_surfacePlafond.Tag = nodeTag.AjustementPlafond
                aju_surfaceMurs.Tag = nodeTag.AjustementMurs
                aju_perimetre.Tag = nodeTag.AjustementPerimetre
                updateResultatsEtAju()

                ' The pi-po grid is rebuilt row by row from Dimensions, so row i mirrors
                ' Dimensions row i. Add(True) creates the row before its cells are set by index.
                DimensionsPiPo.Rows.Clear()
                For i As Integer = 0 To Dimensions.Rows.Count - 1
                    DimensionsPiPo.Rows.Add(True)

                    'équivalence pi po pour la longueur
                    DimensionsPiPo.Rows(i).SetCellValue("LongueurPi", Math.Floor(Dimensions.Rows(i).GetCellValue("Longueur"))) 'longueur pieds
                    ' Feet are the floor of the decimal value, and inches are the remaining
                    ' fraction times 12 rounded to 3 decimals. For example, 12.75 gives 12 pi and
                    ' 9 po. For a negative value such as -2.5, Floor gives -3 pi and the inches
                    ' come out as 6 po.
                    DimensionsPiPo.Rows(i).SetCellValue("LongueurPo", Math.Round((Dimensions.Rows(i).GetCellValue("Longueur") - Math.Floor(Dimensions.Rows(i).GetCellValue("Longueur"))) * 12D, 3)) 'longueur pouces

                    'équivalence pi po pour la largeur
                    DimensionsPiPo.Rows(i).SetCellValue("LargeurPi", Math.Floor(Dimensions.Rows(i).GetCellValue("Largeur"))) 'largeur pieds
                    DimensionsPiPo.Rows(i).SetCellValue("LargeurPo", Math.Round((Dimensions.Rows(i).GetCellValue("Largeur") - Math.Floor(Dimensions.Rows(i).GetCellValue("Largeur"))) * 12D, 3)) 'largeur pouces

                    'équivalence pi po pour la hauteur
                    DimensionsPiPo.Rows(i).SetCellValue("HauteurPi", Math.Floor(Dimensions.Rows(i).GetCellValue("Hauteur"))) 'hauteur pieds
                    DimensionsPiPo.Rows(i).SetCellValue("HauteurPo", Math.Round((Dimensions.Rows(i).GetCellValue("Hauteur") - Math.Floor(Dimensions.Rows(i).GetCellValue("Hauteur"))) * 12D, 3)) 'hauteur pouces

                    'équivalence pi po pour les murs int.
                    DimensionsPiPo.Rows(i).SetCellValue("Murs int.Pi", Math.Floor(Dimensions.Rows(i).GetCellValue("Murs int."))) 'murs int. pieds
                    DimensionsPiPo.Rows(i).SetCellValue("Murs int.Po", Math.Round((Dimensions.Rows(i).GetCellValue("Murs int.") - Math.Floor(Dimensions.Rows(i).GetCellValue("Murs int."))) * 12D, 3)) 'murs int. pouces
                Next

                ' The interior-wall feet and inches columns are shown only for a node whose
                ' DataKey is "Niveau".
                If Not Pieces.ActiveNode.DataKey = "Niveau" Then
                    DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns.Item("Murs int.Pi").Hidden = True
                    DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns.Item("Murs int.Po").Hidden = True
                Else
                    DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns.Item("Murs int.Pi").Hidden = False
                    DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns.Item("Murs int.Po").Hidden = False
                End If

                'Ajout des variable Metre Lineaire dans  UltraCalcManager1 (modMetresLineaires)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Clear()
                ' A newly constructed NumberFormatInfo is culture-invariant, so every value below
                ' is written with a period as decimal separator whatever the user's locale.
                Dim infoNumberFormat As System.Globalization.NumberFormatInfo = New System.Globalization.NumberFormatInfo()

                Dim nr As Infragistics.Win.UltraWinCalcManager.NamedReference
                ' Clearing the collection above leaves only the current node's references. Each of
                ' these nine names starts with an underscore and uses the category "Division en
                ' cours".
                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Périmètre", PerimetreVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Surface plafond", PlafondVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Surface murs", MursVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Surface plancher", PlancherVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Longueur des murs int.", mursIntVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Longueur des murs isolés", mursIsolVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Longueur des murs insono.", mursInsonoVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Hauteur", hauteurVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                ' Volume is derived rather than stored: height times floor surface, for example 8
                ' times 120 gives 960.
                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Volume", Convert.ToString(hauteurVal * PlancherVal, infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

            Else

                'Ajout des variable Naming dans  UltraCalcManager1 (feuille de calcul)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Clear()
                'Reremplissage des variables metres carrés et linéaires pour éviter un problème d'erreur (texte). 
                Dim infoNumberFormat As System.Globalization.NumberFormatInfo = New System.Globalization.NumberFormatInfo()
                ' The same nine references are rebuilt from PlancherVal, hauteurVal and the other
                ' fields, which this branch does not update. They therefore carry whatever those
                ' fields last held.
                Dim nr As Infragistics.Win.UltraWinCalcManager.NamedReference
                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Périmètre", PerimetreVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Surface plafond", PlafondVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Surface murs", MursVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Surface plancher", PlancherVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Longueur des murs int.", mursIntVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Longueur des murs isolés", mursIsolVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Longueur des murs insono.", mursInsonoVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Hauteur", hauteurVal.ToString(infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                nr = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Volume", Convert.ToString(hauteurVal * PlancherVal, infoNumberFormat), "Division en cours", -1)
                fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)

                ' Each variable row becomes a named reference whose name is its Description with
                ' parentheses escaped by a backslash and whose formula is its Valeur.
                For cpt As Integer = 0 To fenetreProprietesPiece.DataVariables.Rows.Count - 1
                    Dim drVar As Infragistics.Win.UltraWinDataSource.UltraDataRow = fenetreProprietesPiece.DataVariables.Rows(cpt)

                    ' When the escaped name already exists, only its formula is replaced. This
                    ' covers a description equal to one of the underscore names, or duplicate
                    ' descriptions, and the last such row wins. A new name is added under "Feuille
                    ' de calcul" with the row index as last argument.
                    If fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Exists(drVar.GetCellValue("Description").Replace("(", "\(").Replace(")", "\)")) Then
                        fenetreProprietesPiece.UltraCalcManager1.NamedReferences(CStr(drVar.GetCellValue("Description")).Replace("(", "\(").Replace(")", "\)")).Formula = CStr(drVar.GetCellValue("Valeur"))
                    Else
                        nr = New Infragistics.Win.UltraWinCalcManager.NamedReference(CStr(drVar.GetCellValue("Description")).Replace("(", "\(").Replace(")", "\)"), CStr(drVar.GetCellValue("Valeur")), "Feuille de calcul", cpt)
                        fenetreProprietesPiece.UltraCalcManager1.NamedReferences.Add(nr)
                    End If
                Next

                ' getImagesW is bracketed by removehandlers and addhandlers, so it fills the three
                ' photo boxes and their checkbox states for the active node's key between those
                ' two calls.
                fenetreProprietesPiece.removehandlers()

                facade.getImagesW(Pieces.ActiveNode.Key, fenetreProprietesPiece.PhotoPB1.Image, fenetreProprietesPiece.PhotoPB2.Image, fenetreProprietesPiece.PhotoPB3.Image, fenetreProprietesPiece.PhotoCheck1.Checked, fenetreProprietesPiece.PhotoCheck2.Checked, fenetreProprietesPiece.PhotoCheck3.Checked, fenetreProprietesPiece.PhotoCheck1.Enabled, fenetreProprietesPiece.PhotoCheck2.Enabled, fenetreProprietesPiece.PhotoCheck3.Enabled)

                fenetreProprietesPiece.addhandlers()
                fenetreProprietesPiece.PanelPhotos.Refresh()

            End If

            ' Activities are loaded only when the node has a list.
            If Not nodeTag.Activites Is Nothing Then
                facade.getListeActivites(fenetreProprietesPiece.DataActivites, nodeTag.Activites)
            End If

            ajusteTitreFenProp(e.TreeNode)

            ' The first visible row that is not a group-by row is activated, if the filtered
            ' activity grid has one.
            If fenetreProprietesPiece.TableauActivites.Rows.GetFilteredInNonGroupByRows.Length > 0 Then
                fenetreProprietesPiece.TableauActivites.Rows.GetFilteredInNonGroupByRows(0).Activate()
            End If

            ' Graphic mode controls three things together: the screenshot's visibility, the
            ' ModeGraphique checkbox and whether LieuGraphique can be used.
            If nodeTag.ModeGraphique Then
                ScreenShotShape.Visible = True
                ModeGraphique.Checked = True
                fenetreProprietesPiece.LieuGraphique.Enabled = True
            Else
                ScreenShotShape.Visible = False
                ModeGraphique.Checked = False
                fenetreProprietesPiece.LieuGraphique.Enabled = False
            End If

            ' The Photos and Notes buttons are highlighted with the system highlight colour only
            ' when the node has photos or notes.
            If nodeTag.aPhotos Then
                Photos.Appearance.BackColor = SystemColors.Highlight
                Photos.Appearance.BackColor2 = SystemColors.Highlight
            Else
                Photos.Appearance.BackColor = SystemColors.Control
                Photos.Appearance.BackColor2 = SystemColors.Control
            End If

            If nodeTag.aNotes Then
                Me.Notes.Appearance.BackColor = SystemColors.Highlight
                Me.Notes.Appearance.BackColor2 = SystemColors.Highlight
            Else
                Me.Notes.Appearance.BackColor = SystemColors.Control
                Me.Notes.Appearance.BackColor2 = SystemColors.Control
            End If

            ' Rows flagged as separators are restyled after loading; the filtered row array is
            ' fetched again on each pass.
            For i As Integer = 0 To fenetreProprietesPiece.TableauActivites.Rows.GetFilteredInNonGroupByRows.Length - 1
                If CBool(fenetreProprietesPiece.TableauActivites.Rows.GetFilteredInNonGroupByRows(i).Cells("Separateur").Value) Then
                    fenetreProprietesPiece.changerApparenceSeparateur(fenetreProprietesPiece.TableauActivites.Rows.GetFilteredInNonGroupByRows(i))
                End If
            Next

            ' Totals are recomputed from the rows just loaded, before the window is resized.
            fenetreProprietesPiece.AjusteTotalActivites()
            fenetreProprietesPiece.AjusteTotalCoutsActivite()

            fenetreProprietesPiece.redimensionne()

            DataGridDimensionsPiPo.Enabled = True

            ' Pending window messages are processed at this point, before the images and notes
            ' windows switch to the new node.
            Application.DoEvents()
            'chargement des images associées au nouveau noeud actif
            If fenImages IsNot Nothing AndAlso (fenImages.Visible And e.TreeNode IsNot Nothing) Then
                'sauvegarde des images sur le noeud précédent
                fenImages.saveImages()
                'enregistrement du nouvel id du proprietaire (noeud)
                fenImages.idProprietaireImages = e.TreeNode.Key
                ' Order matters: the previous owner's content is saved before the owner key and
                ' name change, and loadImages then runs for the new key. All of this happens only
                ' while the window is visible.
                fenImages.nomProprietaireImages = e.TreeNode.Text
                fenImages.loadImages()
            End If

            'chargement des notes associées au nouveau noeud actif
            If fenNotes IsNot Nothing AndAlso (fenNotes.Visible And e.TreeNode IsNot Nothing) Then
                'sauvegarde des notes sur le noeud précédent
                fenNotes.saveImages()
                'enregistrement du nouvel id du proprietaire (noeud)
                fenNotes.idProprietaireImages = e.TreeNode.Key
                ' The notes window uses the same save, reassign and load sequence under the same
                ' method names.
                fenNotes.nomProprietaireImages = e.TreeNode.Text
                fenNotes.loadImages()

            End If

            ' The status bar is refreshed once the node's data is in place.
            updateStatusBar()
        End If

        ' This step runs even when the refresh above was skipped, so MainFCalcul always returns
        ' focus to the activity grid and recalculates quantities with True.
        If Me.GetType() Is GetType(MainFCalcul) Then
            fenetreProprietesPiece.TableauActivites.Focus()
            fenetreProprietesPiece.ajusterQuantitePiece(True)
        End If
    End Sub

    ''' <summary>
    ''' The title is the node's full path. The first dimension row's length, width and height are
    ''' appended with two decimals only when all three are non-zero. For example, 12, 10.5 and 8 add
    ''' " (12.00 pi x 10.50 pi x 8.00 pi ) " under a culture using a period. In MainFCalcul the
    ''' Dimensions grid is not refilled by the activation handler, so the title uses whatever rows
    ''' it holds.
    ''' </summary>
    Sub ajusteTitreFenProp(ByVal noeudActif As UltraWinTree.UltraTreeNode)
        fenetreProprietesPiece.Text = noeudActif.FullPath
        If Dimensions.Rows.Count <> 0 AndAlso (Dimensions.Rows(0).GetCellValue(1) <> 0 And Dimensions.Rows(0).GetCellValue(2) <> 0 And Dimensions.Rows(0).GetCellValue(3) <> 0) Then
            fenetreProprietesPiece.Text &= " (" & CDbl(Dimensions.Rows(0).GetCellValue(1)).ToString("N2") & " pi x " & CDbl(Dimensions.Rows(0).GetCellValue(2)).ToString("N2") & " pi x " & CDbl(Dimensions.Rows(0).GetCellValue(3)).ToString("N2") & " pi ) "
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The floating area is sized to 496 by 142 and the pane shown before a type row is
    ''' preselected. Because the method is Overridable, a derived form can replace this behaviour.
    ''' The combo needs at least five rows for the indexes used below.
    ''' </summary>
    Friend Overridable Sub AjoutDivision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AjoutDivision.Click
        UltraDockManager1.DockAreas.Item("FloatingAjoutDivision").Size = New Size(496, 142)

        UltraDockManager1.ControlPanes.Item("FloatingAjoutDivision").Show()

        Dim sizeControl As System.Drawing.Size = UltraDockManager1.ControlPanes.Item("FloatingAjoutDivision").Size

        ' Active and selected rows are cleared first, and row 0 is activated as the default, which
        ' is also what remains when no node is active.
        ComboType.ActiveRow = Nothing
        ComboType.SelectedRow = Nothing
        ComboType.Rows(0).Activated = True
        ' Mapping of the active node to a row: "Projet" gives row 0, "Bâtiment" gives row 1, a
        ' node whose text is "Sous-traitants et divers" gives row 4, and any other node gives row
        ' 3. Row 2 is never preselected here.
        If Me.Pieces.ActiveNode IsNot Nothing Then
            If Me.Pieces.ActiveNode.DataKey = "Projet" Then
                ComboType.Rows(0).Activated = True
            ElseIf Me.Pieces.ActiveNode.DataKey = "Bâtiment" Then
                ComboType.Rows(1).Activated = True
            ElseIf Me.Pieces.ActiveNode.Text = "Sous-traitants et divers" Then
                ComboType.Rows(4).Activated = True
            Else
                ComboType.Rows(3).Activated = True
            End If
        End If
    End Sub

End Class
