' Runs the calculation-sheet window. It loads its tree of sheets from the fcalcul.bdf database and
' gives the tree its own properties window as an MDI child. It hides the photo controls and the
' item-list and calculation-bar panes. Setup runs once, when the handle is first created, and then
' montrerOutils loads the tree and shows the properties window. While shown, the window borrows
' the main project window's add-item window. Closing writes the active sheet through the facade,
' hands the add-item window back and, unless fermePourVrai is set, only hides the form.
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinGrid

Public Class MainFCalcul
    Public vraieFenetrePrin As MainProjet
    Public vraieFenetreProprietesPiece As ProprietesPiece
    ''' <summary>
    ''' When False, closing only hides this window so it can be shown again; set it to True before
    ''' closing to really close it.
    ''' </summary>
    Public fermePourVrai As Boolean
    ''' <summary>
    ''' Guards the one-time setup in the HandleCreated handler, which runs again if the handle is
    ''' recreated.
    ''' </summary>
    Public premiereFois As Boolean = True

    Public Sub New()
        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()
        If VarGlob.isTabletModeGlob Then
            Me.MaximizeBox = False
        End If
    End Sub

    Private Sub WfrmPrin_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
        '
        If premiereFois = True Then
            Compatibility.ensureCompat("FCalculBackslash", "")
            premiereFois = False
            fermePourVrai = False

            UltraDockManager1.AutoHideDelay = 50
            rideau.Visible = False
            UltraToolbarsManager1.Visible = False
            UltraStatusBar1.Visible = False
            ' The facade must exist before the properties and Notes windows receive it and before
            ' montrerOutils loads the tree through it.
            facade = New FacadeControleur(VarGlob.currentDirectory & "\db\fcalcul.bdf")
            facade.fenetrePrin = Me

            fenetreProprietesPiece = New ProprietesFCalcul
            fenetreProprietesPiece.MdiParent = Me
            fenetreProprietesPiece.facade = facade
            fenetreProprietesPiece.fenetrePrin = Me

            Me.Pieces.DrawFilter = UltraTree_DropHightLight_DrawFilter

            Me.Text = "Gartetec"

            fenetreProprietesPiece.FcalculBouton.Visible = False
            fenetreProprietesPiece.FusionActivites.Visible = False
            ' Places the transfer button at 126 pixels scaled for DPI (189 at a scale of 1.5),
            ' keeping its vertical position.
            fenetreProprietesPiece.TransferButton.Location = New Point(CInt(126 * VarGlob.dpiScaleGlob), fenetreProprietesPiece.TransferButton.Location.Y)
            Photos.Visible = False
            EtatBouton.Visible = False
            DescriptionPhotos.Visible = False
            Pieces.ImageList = Nothing
            Me.Notes.Location = New Point(Me.Notes.Location.X - 24, Me.Notes.Location.Y)

            fenNotes = New Notes
            fenNotes.typeImages = "Division"

            fenNotes.facade = facade
            fenNotes.StartPosition = FormStartPosition.Manual
            fenNotes.Location = New Point(205, 75)
            fenNotes.Owner = Me
            ' Must follow the facade and properties window setup above, since it loads the tree
            ' and shows that window.
            montrerOutils()

            Me.UltraDockManager1.ControlPanes("ListeItems").Close()
            Me.UltraDockManager1.ControlPanes("BarreCalcul").Close()

            Me.UltraDockManager1.ControlPanes("ProprietesEtResultats").Close()

            ' The sheet tree pane is unpinned, so it auto-hides with the 50 ms delay set above.
            UltraDockManager1.ControlPanes("Arbre").Pinned = False
            Me.UltraDockManager1.ControlPanes("Arbre").Settings.AllowPin = Infragistics.Win.DefaultableBoolean.True
            Me.UltraDockManager1.ControlPanes("Arbre").Text = "Feuilles de calcul (macros)"

            ComboTypeCout.Text = "Matériel"
            ComboGardeRobe.Text = ""

            AddHandler Me.aju_surfacePlancher.EditorButtonClick, AddressOf aju_EditorButtonClick
            AddHandler Me.aju_perimetre.EditorButtonClick, AddressOf aju_EditorButtonClick
            AddHandler Me.aju_surfaceMurs.EditorButtonClick, AddressOf aju_EditorButtonClick
            AddHandler Me.aju_surfacePlafond.EditorButtonClick, AddressOf aju_EditorButtonClick

            Dim gbc As New Infragistics.Win.Layout.GridBagConstraint
            gbc.Anchor = Infragistics.Win.Layout.AnchorType.NorthWest
            gbc.Fill = Infragistics.Win.Layout.FillType.Both
            ' Unlike the insets in ModeCombo_AfterCloseUp, this one is not scaled by DPI.
            gbc.Insets.Top = 24
            Me.UltraGridBagLayoutManager1.SetGridBagConstraint(Me.Pieces, gbc)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the sheet tree from the database, refreshes the photo directory and reactivates the
    ''' first root node. Expanding Nodes(0) assumes at least one root node.
    ''' </summary>
    Sub refreshArbre()
        facade.getArbreExterne(Pieces, VarGlob.currentDirectory & "\db\fcalcul.bdf", nextNoPiece, nodesDeletees, activitesDeletees, nextNoActivite)
        VarGlob.repertoirePhotosW = facade.getRepertoirePhotos
        Pieces.Nodes(0).Expanded = True

        If Pieces.Nodes.Count > 0 Then
            Pieces.ActiveNode = Pieces.Nodes(0)
            ' Pieces_AfterActivate is called directly, so setting the active node in code gets the
            ' same handling as a user activation.
            Pieces_AfterActivate(Nothing, New NodeEventArgs(Pieces.Nodes(0)))
        End If
    End Sub

    ''' <summary>
    ''' Loads the tree the same way as refreshArbre, then also shows and sizes the properties window
    ''' and the calculator button.
    ''' </summary>
    Overrides Sub montrerOutils()
        facade.getArbreExterne(Pieces, VarGlob.currentDirectory & "\db\fcalcul.bdf", nextNoPiece, nodesDeletees, activitesDeletees, nextNoActivite)
        VarGlob.repertoirePhotosW = facade.getRepertoirePhotos

        Pieces.Nodes(0).Expanded = True

        fenetreProprietesPiece.Show()

        fenetreProprietesPiece.redimensionne()

        CalcuBoutonW.Visible = True
        CalcuBoutonW.BringToFront()
        UltraCalculatorDropDown2.Visible = True

        If Pieces.Nodes.Count > 0 Then
            Pieces.ActiveNode = Pieces.Nodes(0)
            Pieces_AfterActivate(Nothing, New NodeEventArgs(Pieces.Nodes(0)))
        End If

    End Sub

    Private Sub WfrmPrin_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        fenetreProprietesPiece.detailsActivitesGrp.Focus()
        ' Hands the shared add-item window back to the main project window, undoing what
        ' VisibleChanged set when this window was shown.
        fenetreAjoutItem.fenetreProprietesPiece = vraieFenetreProprietesPiece
        fenetreAjoutItem.RemoveOwnedForm(fenetreAjoutItem) ' For Mono: see VisibleChanged.
        fenetreAjoutItem.Owner = Me.vraieFenetrePrin
        fenetreAjoutItem.AjoutBarreItems.Visible = True
        fenetreAjoutItem.Accept.Text = "Ajouter dans la pièce courante"

        ' Commits any row still being edited in the variables grid, so setVariables reads the
        ' edited values.
        fenetreProprietesPiece.TableauVariables.PerformAction(UltraGridAction.CommitRow)


        ' With no active node, the root is used, so there is always a sheet to save into.
        If CType(Pieces.ActiveNode, UltraTreeNode) Is Nothing Then
            Pieces.ActiveNode = Pieces.Nodes(0)
        End If
        ' Only the active sheet's variables, activities and schema images are written here; the
        ' images go to the file, as when leaving the sheet, since the next showing reloads them.
        facade.setVariables(CType(Pieces.ActiveNode, UltraTreeNode).Tag.Variables, fenetreProprietesPiece.TableauVariables)
        If fenetreProprietesPiece.imageModifiee Then
            facade.modifierImagesW(Pieces.ActiveNode.Key, fenetreProprietesPiece.PhotoPB1.Image, fenetreProprietesPiece.PhotoPB2.Image, fenetreProprietesPiece.PhotoPB3.Image, fenetreProprietesPiece.PhotoCheck1.Checked, fenetreProprietesPiece.PhotoCheck2.Checked, fenetreProprietesPiece.PhotoCheck3.Checked)
        End If

        facade.setListeActivites(CType(CType(Pieces.ActiveNode, UltraTreeNode).Tag, Node).Activites, fenetreProprietesPiece.TableauActivites)

        ' The close is cancelled and the form is hidden, so its tree and windows are kept; the
        ' next showing triggers VisibleChanged, which takes the add-item window over again.
        If fermePourVrai = False Then
            e.Cancel = True
            Me.Hide()
        End If

    End Sub

    ''' <summary>
    ''' Adds a user sheet under the root's child titled "Feuilles Usager", which must exist; without
    ''' it, Add is called on Nothing.
    ''' </summary>
    Friend Overrides Sub AjoutDivision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim uneNode As UltraTreeNode

        Dim uneNodeFeuilleFroide As UltraTreeNode = Nothing

        For Each uneNodeCourante As UltraTreeNode In Pieces.Nodes(0).Nodes
            If uneNodeCourante.Text = "Feuilles Usager" Then
                uneNodeFeuilleFroide = uneNodeCourante
                Exit For
            End If
        Next


        Dim unePieceN As New Node
        unePieceN.dirty = True
        unePieceN.Dimensions = New ArrayList
        unePieceN.listeMurs = New ArrayList
        unePieceN.Activites = New ArrayList
        unePieceN.ModeGraphique = True
        unePieceN.HauteurGraphique = 8
        unePieceN.Couleur = "Jaune"

        ' NoPiece and the node key both take the current counter, which is raised afterwards.
        ' Example: with nextNoPiece at 40, the sheet gets 40 and key "40", and the next sheet gets
        ' 41.
        unePieceN.NoPiece = nextNoPiece
        unePieceN.Variables = New ArrayList
        unePieceN.Nom = "Nouvelle feuille"

        uneNode = uneNodeFeuilleFroide.Nodes.Add(nextNoPiece.ToString, "Nouvelle feuille")
        nextNoPiece += 1
        uneNode.DataKey = "Niveau"
        uneNode.Tag = unePieceN

        Dim anApp As New Infragistics.Win.Appearance
        anApp.BackColor2 = Color.FromArgb(255, 255, 0)
        anApp.Image = 1
        uneNode.Override.NodeAppearance = anApp

        Pieces.ActiveNode = uneNode

        ' Starts label editing at once, so the user can rename the sheet from "Nouvelle feuille".
        Pieces.PerformAction(UltraTreeAction.EnterEditMode, False, False)
        uneNode.BringIntoView()
        Pieces.Refresh()
        UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True

    End Sub


    Private Sub WfrmPrin_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The add-item window is taken over and the active sheet refreshed only when the window is
        ' shown with an active node.
        If Me.Visible And Pieces.ActiveNode IsNot Nothing Then
            fenetreAjoutItem = vraieFenetrePrin.fenetreAjoutItem
            ' For Mono: the old owner's RemoveOwnedForm, which a new Owner calls, moves a window already
            ' made under an unmapped one; its own RemoveOwnedForm clears the owner without moving it.
            fenetreAjoutItem.RemoveOwnedForm(fenetreAjoutItem)
            fenetreAjoutItem.Owner = Me
            fenetreAjoutItem.fenetreProprietesPiece = Me.fenetreProprietesPiece
            fenetreAjoutItem.AjoutBarreItems.Visible = False
            fenetreAjoutItem.Accept.Text = "Ajouter dans la feuille courante"
            Me.Pieces_AfterActivate(Nothing, New NodeEventArgs(Pieces.ActiveNode))
        End If
        ' Mono's ShowDialog disables every open form, hidden ones too (this one, shown once at the
        ' start, its MDI child, the price list it opens over itself), and enables them again only on
        ' FormClosed, which the cancelled close never raises. Windows disables only the other
        ' visible windows.
        For Each f As Form In Application.OpenForms
            ' When this window is hidden, every open form is re-enabled. While it is visible, only
            ' hidden forms, this one and its MDI children are re-enabled; other visible forms stay
            ' as any open dialog left them.
            If Not Me.Visible OrElse Not f.Visible OrElse f Is Me OrElse f.MdiParent Is Me Then f.Enabled = True
        Next
    End Sub


End Class
