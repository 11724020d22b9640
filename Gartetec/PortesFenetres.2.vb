' Drives a door or window entry form. Choosing door (index 0) or window (index 1) in TypeOption
' resets default dimensions, the material list, the first item row and which controls are visible,
' then rebinds MateriauCombo and FoulageCombo, whose change handlers rebuild the accessory
' activity rows. Width and height keep their numeric value in Tag and a formatted " po" string in
' Text. Entering edit mode shows the bare number, leaving it validates through
' ValideEntree.ValideDimensionPorteFen, and a completed exit recomputes quantities. InitEdit
' reloads a stored record by number through facade.
Partial Public Class PortesFenetres
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on HandleCreated rather than Load. Only a new entry gets the door type here; in edit
    ''' mode InitEdit chooses the type.
    ''' </summary>
    Private Sub PortesFenetres_Load(sender As Object, e As EventArgs) Handles Me.HandleCreated

        If Me.modeEdit = False Then
            Me.TypeOption.CheckedIndex = 0
        End If
        ' Kept as a Decimal in Tag, next to the width and height Tags that hold their own numeric
        ' values.
        Me.CoutPOC.Tag = 0.15D

        ' All three editor buttons share one ButtonClick handler.
        AddHandler Me.LargeurText.EditorButtonClick, AddressOf Me.ButtonClick
        AddHandler Me.HauteurText.EditorButtonClick, AddressOf Me.ButtonClick
        AddHandler Me.CoutPOC.EditorButtonClick, AddressOf Me.ButtonClick

    End Sub

    ''' <summary>
    ''' Setting the type first lets TypeOption_ValueChanged apply its defaults. The material text
    ''' and stored dimensions are written afterwards, so they replace those defaults instead of
    ''' being replaced by them.
    ''' </summary>
    Public Sub InitEdit(numeroval As Integer)

        Me.numero = numeroval
        Me.AjouterBouton.Visible = True

        Dim mat As String
        ' getTypePorteOuFen returns the type index and is expected to fill mat with the stored
        ' material name.
        Me.TypeOption.CheckedIndex = Me.facade.getTypePorteOuFen(Me.numero, mat)
        Me.MateriauCombo.Text = mat

        ' Fills the description, the dimension Tags and both activity grids from the stored
        ' record, after the type defaults have run.
        Me.facade.initEditPorteFen(Me.numero, Me.DescriptionBarre.Text, Me.LargeurText.Tag, Me.HauteurText.Tag, Me.ActivitesItem, Me.ActivitesAccessoires)

        If Me.TypeOption.CheckedIndex = 0 Then
            ' N0 rounds to whole inches for display only; a Tag of 35.6 shows "36 po" while the
            ' Tag keeps 35.6.
            Me.LargeurText.Text = CDbl(Me.LargeurText.Tag).ToString("N0") + " po"
            Me.HauteurText.Text = CDbl(Me.HauteurText.Tag).ToString("N0") + " po"
        Else
            Me.LargeurText.Text = CDbl(Me.LargeurText.Tag).ToString("N0") + " po"
            Me.HauteurText.Text = CDbl(Me.HauteurText.Tag).ToString("N0") + " po"
        End If

        Me.Accept.Text = "Appliquer les changements"

    End Sub

    ''' <summary>
    ''' Indices other than 0 and 1 skip both branches but still rebind the combos and recompute
    ''' quantities.
    ''' </summary>
    Private Sub TypeOption_ValueChanged(sender As Object, e As EventArgs) Handles TypeOption.ValueChanged

        If TypeOption.CheckedIndex = 0 Then

            ' The description is built before the material list is refreshed;
            ' MateriauCombo_TextChanged builds it again later with the new material.
            genereDescription()
            'on met un text par defaut pour les dimensions
            Me.HauteurText.Tag = 84
            ' Default door size is 24 po wide by 84 po high; a window defaults to 36 by 60.
            Me.LargeurText.Tag = 24
            Me.LargeurText.Text = CDbl(Me.LargeurText.Tag).ToString("N0") + " po"
            Me.HauteurText.Text = CDbl(Me.HauteurText.Tag).ToString("N0") + " po"

            'facade ajoute les 3 materiaux provenant de la table materiaux des portes fenetres
            Me.facade.getMateriauPorteFen("Porte", Me.MateriauData)

            Me.Group1.Text = "Porte en tant que telle"

            ' Only the first row of TableauItem is reset, and only when it exists. Quantities are
            ' written as the text "1", the material unit cost as 0 and the labour unit cost as 50.
            If Me.TableauItem.Rows.Count > 0 Then
                With Me.TableauItem.Rows(0)
                    .Cells("UnitesMat").Value = "Unité(s)"
                    .Cells("UnitesMD").Value = "Unité(s)"
                    .Cells("QteMat").Value = "1"
                    .Cells("QteMD").Value = "1"
                    .Cells("CoutUniMat").Value = 0
                    .Cells("CoutUniMD").Value = 50
                    .Cells("TypeActivite").Value = "Remplacer"
                    .Cells("NomItem").Value = "Porte"
                End With
            End If

            ' Foulage applies only to windows. Cadrage2X appears only for doors and PanelPOC only
            ' for windows.
            FoulageCombo.Visible = False
            FoulageLabel.Visible = False

            Cadrage2X.Visible = True
            PanelPOC.Visible = False

        ElseIf TypeOption.CheckedIndex = 1 Then

            genereDescription()
            'on met un text par defaut pour les dimensions
            Me.HauteurText.Tag = 60
            Me.LargeurText.Tag = 36
            Me.LargeurText.Text = CDbl(Me.LargeurText.Tag).ToString("N0") + " po"
            Me.HauteurText.Text = CDbl(Me.HauteurText.Tag).ToString("N0") + " po"

            'facade ajoute les 3 materiaux provenant de la table materiaux des portes fenetres
            Me.facade.getMateriauPorteFen("Fenetre", Me.MateriauData)

            Me.Group1.Text = "Fenêtre en tant que telle"

            If Me.TableauItem.Rows.Count > 0 Then
                With Me.TableauItem.Rows(0)
                    .Cells("UnitesMat").Value = "Unité(s)"
                    .Cells("UnitesMD").Value = "Unité(s)"
                    .Cells("QteMat").Value = "1"
                    .Cells("QteMD").Value = "1"
                    .Cells("CoutUniMat").Value = 0
                    .Cells("CoutUniMD").Value = 50
                    .Cells("TypeActivite").Value = "Remplacer"
                    .Cells("NomItem").Value = "Fenêtre"
                End With
            End If

            FoulageCombo.Visible = True
            FoulageLabel.Visible = True

            Cadrage2X.Visible = False
            PanelPOC.Visible = True

        End If

        ' Activating row 0 may leave the text unchanged, so the handler is called directly to make
        ' sure the accessory rows match the new type.
        Me.MateriauCombo.DataBind()
        If Me.MateriauCombo.Rows.Count > 0 Then
            Me.MateriauCombo.Rows(0).Activate()
            'force maj des activites
            MateriauCombo_TextChanged(Nothing, Nothing)
        End If

        ' FoulageCombo_TextChanged calls MateriauCombo_TextChanged again, so a type change
        ' rebuilds the accessory rows a second time with the active foulage value.
        Me.FoulageCombo.DataBind()
        If Me.FoulageCombo.Rows.Count > 0 Then
            Me.FoulageCombo.Rows(0).Activate()
            FoulageCombo_TextChanged(Nothing, Nothing)
        End If

        'calcul de la quantite de son intelligence
        calculeQuantiteFromDimensions()

    End Sub

    ''' <summary>
    ''' The accessory grid is cleared, filled by facade for the current material and foulage, then
    ''' given fixed default rows. Every default row starts unchecked.
    ''' </summary>
    Private Sub MateriauCombo_TextChanged(sender As Object, e As EventArgs) Handles MateriauCombo.TextChanged

        If TypeOption.CheckedIndex = 0 Then

            'on recupere les activites accessoires seulement pour les porte-fenetre avec le materiau choisi
            Me.ActivitesAccessoires.Rows.Clear()
            ' The door query also passes FoulageCombo.Text, even though that combo is hidden for
            ' doors.
            Me.facade.getActivitesAccessoires("Porte", Me.MateriauCombo.Text, FoulageCombo.Text, Me.ActivitesAccessoires, False)

            'ajoute 2 lignes d'accessoires standards par defaults
            Me.ActivitesAccessoires.Rows.Add(False, "Sabler/vernir", "Porte", 1, "Alloc.", 10, 1, "Alloc.", 35)
            Me.ActivitesAccessoires.Rows.Add(False, "Peinturer", "Porte", 1, "Alloc.", 10, 1, "Alloc.", 35)

        ElseIf TypeOption.CheckedIndex = 1 Then

            'on recupere les activites accessoires seulement pour les porte-fenetre avec le materiau choisi
            Me.ActivitesAccessoires.Rows.Clear()
            Me.facade.getActivitesAccessoires("Fenetre", Me.MateriauCombo.Text, FoulageCombo.Text, Me.ActivitesAccessoires, False)
            ' A window gets two facade result sets, one with the last flag False and one with it
            ' True, both appended to the same grid.
            Me.facade.getActivitesAccessoires("Fenetre", Me.MateriauCombo.Text, FoulageCombo.Text, Me.ActivitesAccessoires, True)

            'ajoute 2 lignes d'accessoires standards par defaults
            Me.ActivitesAccessoires.Rows.Add(False, "Sabler/vernir", "Fenêtre", 1, "Alloc.", 10, 1, "Alloc.", 35)
            Me.ActivitesAccessoires.Rows.Add(False, "Peinturer", "Fenêtre", 1, "Alloc.", 10, 1, "Alloc.", 35)
            ' The window-trim rows are priced per P.L. at 0.15 and 1.25 and start with both
            ' quantities at 0.
            Me.ActivitesAccessoires.Rows.Add(False, "Sabler/vernir", "Cadrage de fenêtre", 0, "P.L.", 0.15, 0, "P.L.", 1.25)
            Me.ActivitesAccessoires.Rows.Add(False, "Peinturer", "Cadrage de fenêtre", 0, "P.L.", 0.15, 0, "P.L.", 1.25)

        End If

        'premiere ligne potentielle pour mettre la quantite
        calculeQuantiteFromDimensions()

        'mise a jour de la description barre avec les nouveaux materiaux
        genereDescription()

    End Sub

    ''' <summary>
    ''' The accessory query depends on the foulage text, so any change to it reruns the full
    ''' material refresh.
    ''' </summary>
    Private Sub FoulageCombo_TextChanged(sender As Object, e As EventArgs) Handles FoulageCombo.TextChanged

        'cas speciaux de mise  a jour de la liste des accessoires s'il est dans le meme appel que MateriauCombo_TextChanged
        MateriauCombo_TextChanged(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Shows the bare number for editing: a height Tag of 84 appears as "84.00" for a door and "84"
    ''' for a window. SelectAll lets the user type over it.
    ''' </summary>
    Private Sub HauteurText_AfterEnterEditMode(sender As Object, e As EventArgs) Handles HauteurText.AfterEnterEditMode

        If TypeOption.CheckedIndex = 0 Then
            Me.HauteurText.Text = CDbl(Me.HauteurText.Tag).ToString("N2")
        Else
            Me.HauteurText.Text = CDbl(Me.HauteurText.Tag).ToString("N0")
        End If
        Me.HauteurText.SelectAll()

        'ajout du bouton help
        Me.HauteurText.ButtonsRight(0).Visible = True

    End Sub

    ''' <summary>
    ''' Closes the shared calculator first so it does not stay open after the field loses focus.
    ''' </summary>
    Private Sub HauteurText_BeforeExitEditMode(sender As Object, e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles HauteurText.BeforeExitEditMode

        'cache la calculatrice
        If VarGlob.calcuGlob.Visible = True Then VarGlob.calcuGlob.Hide()

        Dim sufix As String
        If TypeOption.CheckedIndex = 0 Then
            sufix = " po"
        Else
            'rajout unite dans Text et dans tag
            sufix = " po"
        End If

        ' Checks the typed text and updates Tag with the suffix. When validation fails, the cancel
        ' keeps the field in edit mode.
        If ValideEntree.ValideDimensionPorteFen(Me.HauteurText.Text, Me.HauteurText.Tag, sufix) = False Then
            e.Cancel = True
        End If

        ' The help button is hidden even when the exit was cancelled.
        Me.HauteurText.ButtonsRight(0).Visible = False

    End Sub

    ''' <summary>
    ''' Same behaviour as the height field: the numeric value from Tag is shown with two decimals
    ''' for a door and none for a window.
    ''' </summary>
    Private Sub LargeurText_AfterEnterEditMode(sender As Object, e As EventArgs) Handles LargeurText.AfterEnterEditMode

        If TypeOption.CheckedIndex = 0 Then
            Me.LargeurText.Text = CDbl(Me.LargeurText.Tag).ToString("N2")
        Else
            Me.LargeurText.Text = CDbl(Me.LargeurText.Tag).ToString("N0")
        End If
        Me.LargeurText.SelectAll()

        'ajout du bouton help
        Me.LargeurText.ButtonsRight(0).Visible = True

    End Sub

    ''' <summary>
    ''' Same validation and calculator handling as the height field.
    ''' </summary>
    Private Sub LargeurText_BeforeExitEditMode(sender As Object, e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles LargeurText.BeforeExitEditMode

        'cache la calculatrice
        If VarGlob.calcuGlob.Visible = True Then VarGlob.calcuGlob.Hide()

        Dim sufix As String
        If TypeOption.CheckedIndex = 0 Then
            sufix = " po"
        Else
            'rajout unite dans Text et dans tag
            sufix = " po"
        End If

        If ValideEntree.ValideDimensionPorteFen(Me.LargeurText.Text, Me.LargeurText.Tag, sufix) = False Then
            e.Cancel = True
        End If

        Me.LargeurText.ButtonsRight(0).Visible = False

    End Sub

    ''' <summary>
    ''' Recomputes quantities once the edit has finished, so the new height is taken into account.
    ''' </summary>
    Private Sub HauteurText_AfterExitEditMode(sender As Object, e As EventArgs) Handles HauteurText.AfterExitEditMode
        Me.calculeQuantiteFromDimensions()
    End Sub

    Private Sub LargeurText_AfterExitEditMode(sender As Object, e As EventArgs) Handles LargeurText.AfterExitEditMode
        Me.calculeQuantiteFromDimensions()
    End Sub

End Class
