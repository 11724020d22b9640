Imports Gartetec
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' J9: a room's dimensions in text mode (feet and inches) and the adjustments, then the results.
''' </summary>
Public Class J09_Dimensions

    ''' <summary>
    ''' A room under a level, active, switched to text mode (the switch is confirmed).
    ''' </summary>
    Private Function PieceTextuelle() As MainBase
        Dim fen As MainBase = Programme.Demarrer()
        ' The room is built under a building and a level, as a real room needs a level as its
        ' parent.
        J08_Arbre.Ajouter(fen, "Bâtiment", fen.Pieces.Nodes(0).Text, "Maison")
        J08_Arbre.Ajouter(fen, "Niveau", "Maison", "Rez-de-chaussée")
        J08_Arbre.Ajouter(fen, "Pièce", "Rez-de-chaussée", "Cuisine")
        Ui.Executer(Sub()
                        fen.Pieces.ActiveNode = J08_Arbre.Noeud(fen, "Cuisine")
                        ' ModeGraphique switches the active room's editing mode. The click is
                        ' confirmed by the second lambda, and text mode then shows the
                        ' feet-and-inches grid.
                        Cliquer(fen.ModeGraphique)
                    End Sub, Sub(f) CType(f, CustomDialog).Accept.PerformClick())
        Return fen
    End Function

    Private Shared Sub Cliquer(ByVal c As Control)
        ' OnClick is protected, so reflection is used to raise the control's Click.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Types a value in a cell of the dimensions grid and leaves the cell.
    ''' </summary>
    Private Sub Saisir(ByVal fen As MainBase, ByVal ligne As Integer, ByVal colonne As String, ByVal texte As String)
        Ui.Executer(Sub()
                        Dim grille As DataGridView = fen.DataGridDimensionsPiPo
                        ' The column is found by its key in the grid's first band, and its header
                        ' caption is then used to find the matching DataGridView column.
                        Dim titre As String = fen.DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns(colonne).Header.Caption
                        grille.CurrentCell = grille.Rows(ligne).Cells(grille.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.HeaderText = titre).Index)
                        ' BeginEdit creates the editing control, so the typed text goes where a
                        ' user's keystrokes would.
                        grille.BeginEdit(True)
                        grille.EditingControl.Text = texte
                        grille.EndEdit()
                        ' CommitRow pushes the row to its data, and the results are recalculated
                        ' from there.
                        fen.DataGridDimensionsPiPo.PerformAction(UltraGridAction.CommitRow)
                    End Sub)
    End Sub

    <Fact>
    Public Sub J09_piece_rectangulaire_en_pieds_et_pouces()
        Dim fen As MainBase = PieceTextuelle()
        ' The length is 10 feet and 6 inches, which is 10.5 feet. The width is 12 feet.
        Saisir(fen, 0, "LongueurPi", "10")
        Saisir(fen, 0, "LongueurPo", "6")
        Saisir(fen, 0, "LargeurPi", "12")
        Dim vus As String = Nothing
        Ui.Executer(Sub() vus = String.Join(" ", CType(fen.DataGridDimensionsPiPo, DataGridView).Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.FormattedValue)))
        ' The row shows length, width and height in feet, then the length and width inches. The
        ' height of 8' is not typed, so the room starts with it.
        Assert.StartsWith("10' 12' 8' 6"" 0""", vus)
        ' Floor and ceiling are 10.5 × 12 = 126. The perimeter is 2 × (10.5 + 12) = 45. The walls
        ' are 45 × 8 = 360 and the volume is 126 × 8 = 1008.
        Assert.Equal(126.0, fen.PlancherVal)
        Assert.Equal(126.0, fen.PlafondVal)
        Assert.Equal(45.0, fen.PerimetreVal)
        Assert.Equal(360.0, fen.MursVal)
        Assert.Equal(1008.0, fen.VolumeVal)
        Ui.Executer(Sub() fen.dumpHD())
        Dim no As Object = Programme.Lire("SELECT NoPiece FROM PiecesEtNiveaux WHERE Nom = 'Cuisine'")
        ' The length is stored in decimal feet, as 10.5.
        Assert.Equal(10.5, CDbl(Programme.Lire("SELECT Longueur FROM Dimensions WHERE NoPiece = " & no)))
        Assert.Equal(360.0, CDbl(Programme.Lire("SELECT SurfaceMurs FROM ResultatsEtAjustements WHERE NoPiece = " & no)))
    End Sub

    ''' <summary>
    ''' A level's inner walls typed in text mode count once, however often the level is activated
    ''' again.
    ''' </summary>
    <Fact>
    Public Sub J09_les_murs_interieurs_d_un_niveau_comptent_une_fois_a_chaque_activation()
        Dim fen As MainBase = PieceTextuelle()
        Ui.Executer(Sub()
                        ' The level is also switched to text mode, so its own grid accepts the
                        ' inner wall length.
                        fen.Pieces.ActiveNode = J08_Arbre.Noeud(fen, "Rez-de-chaussée")
                        Cliquer(fen.ModeGraphique)
                    End Sub, Sub(f) CType(f, CustomDialog).Accept.PerformClick())
        Saisir(fen, 0, "Murs int.Pi", "10")
        Saisir(fen, 0, "LongueurPi", "10")
        Saisir(fen, 0, "LargeurPi", "12")
        ' The room and the level are each activated twice. A count that grew on each activation
        ' would end above 10.
        For Each nom In {"Cuisine", "Rez-de-chaussée", "Cuisine", "Rez-de-chaussée"}
            Ui.Executer(Sub() fen.Pieces.ActiveNode = J08_Arbre.Noeud(fen, nom))
        Next
        Assert.Equal(10.0, fen.mursIntVal)
    End Sub

    ''' <summary>
    ''' Clicks in an adjustment's box, types the value and leaves it.
    ''' </summary>
    Private Sub Ajuster(ByVal aju As Infragistics.Win.UltraWinEditors.UltraTextEditor, ByVal texte As String)
        Ui.Executer(Sub()
                        Dim boite As Control = Ui.Tous(aju).OfType(Of TextBoxBase).First()
                        ' The box is first pressed through the protected OnMouseDown, as a user's
                        ' click into the adjustment would.
                        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(boite, {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
                        boite.Text = texte
                        ' Leaving edit mode applies the value to the results.
                        aju.Editor.ExitEditMode(False, True)
                    End Sub)
    End Sub

    <Fact>
    Public Sub J09_ajustements_plus_et_moins_changent_les_resultats()
        Dim fen As MainBase = PieceTextuelle()
        Saisir(fen, 0, "LongueurPi", "10")
        Saisir(fen, 0, "LargeurPi", "12")
        ' The base floor is 10 × 12 = 120, and an adjustment of 5 makes it 125. The perimeter goes
        ' from 44 to 46 with 2.
        Ajuster(fen.aju_surfacePlancher, "5")
        Assert.Equal(125.0, fen.PlancherVal)
        Ajuster(fen.aju_perimetre, "2")
        Assert.Equal(46.0, fen.PerimetreVal)
        ' Moins makes the adjustment −5, which gives 120 − 5 = 115. Plus brings it back to +5,
        ' which gives 125.
        Ui.Executer(Sub() Cliquer(fen.MoinsAjuPlancher))
        Assert.Equal(115.0, fen.PlancherVal)
        Ui.Executer(Sub() Cliquer(fen.PlusAjuPlancher))
        Assert.Equal(125.0, fen.PlancherVal)
        Ui.Executer(Sub() Cliquer(fen.MoinsAjuPlancher))
        ' Another Moins leaves a negative adjustment, and the Ajustements tab then shows red.
        Assert.Equal(Color.Red, fen.UltraTabControl1.Tabs("Ajustements").Appearance.ForeColor)
        Ui.Executer(Sub() fen.dumpHD())
        Dim no As Object = Programme.Lire("SELECT NoPiece FROM PiecesEtNiveaux WHERE Nom = 'Cuisine'")
        ' The database keeps the adjustment with its sign, −5, next to the adjusted floor of 115.
        Assert.Equal(-5.0, CDbl(Programme.Lire("SELECT AjustementPlancher FROM ResultatsEtAjustements WHERE NoPiece = " & no)))
        Assert.Equal(115.0, CDbl(Programme.Lire("SELECT SurfacePlancher FROM ResultatsEtAjustements WHERE NoPiece = " & no)))
        Assert.Equal(46.0, CDbl(Programme.Lire("SELECT Perimetre FROM ResultatsEtAjustements WHERE NoPiece = " & no)))
    End Sub

    <Fact>
    Public Sub J09_la_calculatrice_du_bouton_d_ajustement_donne_la_valeur()
        Dim fen As MainBase = PieceTextuelle()
        Saisir(fen, 0, "LongueurPi", "10")
        Saisir(fen, 0, "LargeurPi", "12")
        Ui.Executer(Sub()
                        Dim aju = fen.aju_surfacePlancher
                        Dim boite As Control = Ui.Tous(aju).OfType(Of TextBoxBase).First()
                        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(boite, {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
                        ' PerformEditorButtonClick is not public. It is invoked with the editor's
                        ' first right-hand button, which opens the shared calculator.
                        aju.GetType().GetMethod("PerformEditorButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(aju, {aju.ButtonsRight(0), aju})
                        For Each touche In {"3", "*", "4", "="}
                            ' The keys 3 × 4 = are pushed to the calculator, so the result 12
                            ' becomes the adjustment.
                            VarGlob.calcuGlob.UltraCalculator1.PushButton(touche)
                        Next
                        aju.Editor.ExitEditMode(False, True)
                    End Sub)
        ' 120 + 12 = 132. The Tag keeps the adjustment 12, and the calculator is hidden again.
        Assert.Equal(132.0, fen.PlancherVal)
        Assert.Equal(12.0, CDbl(fen.aju_surfacePlancher.Tag))
        Assert.False(VarGlob.calcuGlob.Visible)
    End Sub

    <Fact>
    Public Sub J09_une_dimension_invalide_est_refusee_et_la_valeur_reste()
        Dim fen As MainBase = PieceTextuelle()
        Saisir(fen, 0, "LongueurPi", "10")
        Saisir(fen, 0, "LargeurPi", "12")
        Ui.Vus.Clear()
        Ui.Executer(Sub()
                        Dim grille As DataGridView = fen.DataGridDimensionsPiPo
                        Dim titre As String = fen.DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns("LargeurPi").Header.Caption
                        grille.CurrentCell = grille.Rows(0).Cells(grille.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.HeaderText = titre).Index)
                        grille.BeginEdit(True)
                        ' "douze" is text, not a dimension in feet.
                        grille.EditingControl.Text = "douze"
                        grille.EndEdit()
                        ' The first EndEdit is where the text is checked and refused. CancelEdit
                        ' drops that text, so the second EndEdit can leave the cell with its old
                        ' value.
                        grille.CancelEdit()
                        grille.EndEdit()
                    End Sub)
        Assert.Equal("Erreur: Ce n'est pas une dimension valide", Ui.Vus.First())
        ' The width stays 12, so the floor remains 10 × 12 = 120.
        Assert.Equal(120.0, fen.PlancherVal)
        Assert.Equal(12.0, CDbl(fen.DimensionsPiPo.Rows(0).GetCellValue("LargeurPi")))
    End Sub
End Class
