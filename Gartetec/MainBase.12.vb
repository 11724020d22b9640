' Handles the cost tree, the status-bar totals and the percentage editors of the main form, and
' asks whether to save before an action. A cost edit on a node pushes only the change in cost up
' through every ancestor's CoutEnfants. updateStatusBar rebuilds the totals from the top-level
' nodes and applies the fees, admin, profit, taxes and depreciation percentages in that order. The
' percentage handlers update the shared pourcent fields, pass all of them to
' facade.setAutresProprietes when editing ends, and redraw the status bar. The Enabled state of
' the "Enregistrer" tool acts as the unsaved-changes flag: edits and drag-drops set it, and
' demanderPourSauver reads it.
Option Strict Off
Option Explicit On
#If CONFIG = "Arabic" Then
#End If
Imports System.Drawing
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Management
Imports System.Windows.Ink
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinProgressBar
Imports Infragistics.Win.UltraWinTree
Imports Gartetec.utilitaire
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.VisualBasic.Devices
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinStatusBar


Partial Public Class MainBase
	Inherits Form


    'Verifie si l'utilisateur veut enregistrer le projet avant d'effectuer une action
    Public Function demanderPourSauver() As Boolean

        ' When the save tool is disabled there is nothing unsaved, so no dialog is shown and True
        ' is returned.
        If UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True Then
            Dim ecranConfirm As CustomDialog
            ecranConfirm = New CustomDialog

            ecranConfirm.Xpic.Visible = False
            ecranConfirm.boutonAnnuler.Visible = True
            ecranConfirm.Text = "Enregistrer le projet?"
            ecranConfirm.Message.Text = "Enregistrer le projet " & nomFichierGlob & " avant de continuer ?"
            ' ShowDialog blocks until the dialog closes, so its DialogResult can be read
            ' afterwards.
            ecranConfirm.ShowDialog()

            ' Only Yes saves. Any result other than Cancel, including No, falls through to True,
            ' so the caller goes ahead without saving.
            If ecranConfirm.DialogResult = Windows.Forms.DialogResult.Yes Then
                ' The elapsed time since heureOuverture, in ticks of 100 ns, is added to the
                ' stored counter before saving, so the saved file carries it; the clock restarts.
                Dim tmp as Long = facade.getCompteurTemps()
                tmp +=  DateTime.Now.Ticks - heureOuverture
                heureOuverture = DateTime.Now.Ticks
                facade.setCompteurTemps(tmp)
                enregistrerProjet()

            End If

            ' Cancel is the only way to get False, which tells the caller to drop its pending
            ' action.
            If ecranConfirm.DialogResult = Windows.Forms.DialogResult.Cancel Then
                Return False
            End If
        End If
        Return True
    End Function

    'Appelée quand un cout est modifié
    Public Sub modifierCoutNoeud(ByVal nouveauCout As Cout, Optional ByRef noeud As UltraTreeNode = Nothing)
        Dim leNoeud As Node
        ' noeud is ByRef and is reassigned while climbing the tree, so after a real cost change
        ' the caller's variable ends up holding the topmost ancestor.
        If noeud Is Nothing Then
            noeud = Pieces.ActiveNode
        End If

        If Not noeud Is Nothing Then

            leNoeud = noeud.Tag

            Dim coutDifference As Cout
            ' The difference is taken before CoutNoeud is overwritten, so ancestors receive only
            ' the change. Example: a node at 100 set to 130 gives a difference of 30, and each
            ' ancestor's CoutEnfants grows by 30.
            coutDifference = nouveauCout - leNoeud.CoutNoeud

            ' If the difference equals a freshly built Cout, nothing is updated and the save
            ' button is left as it was.
            If New Cout <> coutDifference Then
                ' A clone is stored, not the caller's own instance.
                leNoeud.CoutNoeud = nouveauCout.Clone
                ' The walk stops at the root. Each ancestor on the way gets the difference added
                ' and is marked dirty.
                While Not noeud.Parent Is Nothing
                    noeud = noeud.Parent
                    leNoeud = noeud.Tag
                    leNoeud.CoutEnfants += coutDifference
                    leNoeud.dirty = True
                End While

                'On a des modifications à sauvegarder
                UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True
                updateStatusBar()
            End If
        End If
    End Sub

    'Mets à jour le cout total dans la barre de status
    Public Sub updateStatusBar()
        'On ne montre la barre de status que lorsqu'il y a un projet
        If Not Pieces.ActiveNode Is Nothing Then
            ' Panels are shown only while the tree has an active node.
            UltraStatusBar1.PanelsVisible = True

            Dim noeud As Node
            Dim coutTotal As New Cout ' On fait la somme des couts des items principaux
            ' Only the top-level nodes are summed. Each one already carries its subtree in
            ' CoutEnfants, so adding deeper nodes would count them twice.
            For i As Integer = 0 To Pieces.Nodes.Count - 1
                noeud = Pieces.Nodes(i).Tag
                coutTotal += noeud.CoutNoeud + noeud.CoutEnfants
            Next
            UltraStatusBar1.Panels("CoutProjet").Text = "Coût projet: " & coutTotal.Total.ToString("c2")

            'On ajoute le coût du noeud cliqué
            noeud = Pieces.ActiveNode.Tag
            ' The division cost is the selected node's own cost plus its children's.
            UltraStatusBar1.Panels("CoutDivision").Text = "Coût division: " & (noeud.CoutEnfants + noeud.CoutNoeud).Total.ToString("c2")

            ' The markups compound. Example: base 1000 with fees 10% gives 100. Admin 5% of 1100
            ' gives 55. Profit 10% of 1155 gives 115.5. Taxes 15% of 1270.5 give 190.575.
            fraisValeurDec = coutTotal.Total * pourcentFrais / 100
            fraisValeur.Text = fraisValeurDec.ToString("c2")

            adminValeurDec = (coutTotal.Total + fraisValeurDec) * pourcentAdmin / 100
            adminValeur.Text = adminValeurDec.ToString("c2")

            profitValeurDec = (coutTotal.Total + fraisValeurDec + adminValeurDec) * pourcentProfit / 100
            profitValeur.Text = profitValeurDec.ToString("c2")

            taxesValeurDec = (coutTotal.Total + fraisValeurDec + profitValeurDec + adminValeurDec) * pourcentTaxes / 100
            ' A second tax base is the same sum less coutTotal.MD, so the MD part can be left
            ' untaxed.
            taxesSansMDValeurDec = (coutTotal.Total + fraisValeurDec + profitValeurDec + adminValeurDec - coutTotal.MD) * pourcentTaxes / 100

            ' This total holds the markups but neither taxes nor depreciation.
            UltraStatusBar1.Panels("Total").Text = "Total: " & (coutTotal.Total + profitValeurDec + adminValeurDec + fraisValeurDec).ToString("c2")

            ' TaxesMDCombo picks which tax figure applies. Depreciation comes last as a reduction.
            ' Continuing the example with depreciation 10%: (1270.5 + 190.575) × 0.9 = 1314.9675.
            If TaxesMDCombo.Value = True Then
                UltraStatusBar1.Panels("TotalTTC").Text = "Total TTC: " & ((coutTotal.Total + profitValeurDec + adminValeurDec + fraisValeurDec + taxesValeurDec) * (1 - pourcentDepr / 100)).ToString("c2")
            Else
                UltraStatusBar1.Panels("TotalTTC").Text = "Total TTC: " & ((coutTotal.Total + profitValeurDec + adminValeurDec + fraisValeurDec + taxesSansMDValeurDec) * (1 - pourcentDepr / 100)).ToString("c2")
            End If

            With UltraStatusBar1
                ' Only the PourcentAdmin Tag is checked, so the full widths of all three panels
                ' are captured together on the first call. ResizeStatusBarPanels later reads them
                ' back.
                If .Panels("PourcentAdmin").Tag Is Nothing Then
					.Panels("PourcentAdmin").Tag = .Panels("PourcentAdmin").Width
					.Panels("PourcentProfit").Tag = .Panels("PourcentProfit").Width
					.Panels("PourcentFrais").Tag = .Panels("PourcentFrais").Width
				End If
			End With
        Else
            ' With no active node, no project totals are shown at all.
            UltraStatusBar1.PanelsVisible = False
        End If
    End Sub

    ''' <summary>
    ''' Permet de mettre la largeur des panels des pourcentages en fonction du pourcentage lui-même.
    ''' Cela augmente l'utilisation de l'espace.
    ''' </summary>
    ''' <param name="pourcentVal">Valeur du pourcentage</param>
    ''' <param name="smallSize">Taille du panel lorsque le pourcentage en 0</param>
    ''' <param name="panel">Panel dont la taille doit être modifiée (par référence)</param>
    Private Sub ResizeStatusBarPanels(ByVal pourcentVal As Double, ByVal smallSize As Integer, ByRef panel As UltraStatusPanel)
        ' A zero percentage shrinks the panel to smallSize. Otherwise the width saved in Tag by
        ' updateStatusBar is restored, so that call must run first; an empty Tag converts to 0.
        If pourcentVal = 0 Then
            panel.Width = smallSize
        Else
            panel.Width = CInt(panel.Tag)
        End If
    End Sub

    Private Sub TaxesMDCombo_AfterCloseUp(sender As System.Object, e As System.EventArgs) Handles TaxesMDCombo.AfterCloseUp
        ' Every setting is passed to the facade together, whichever one changed.
        facade.setAutresProprietes(pourcentProfit, pourcentAdmin, pourcentTaxes, pourcentDepr, pourcentFrais, TaxesMDCombo.Value, includeFeesInUnitCost)
        updateStatusBar()
    End Sub

#Region "Mise à jour des pourcentages"
    Friend Sub PourcentFraisCombo_EditorSpinButtonClick(sender As System.Object, e As SpinButtonClickEventArgs) Handles PourcentFraisCombo.EditorSpinButtonClick
        ' The text is reset to the stored value first, so unvalidated typing is dropped. A spin
        ' moves the value by 1 only while it stays within 0 to 99. Spinning redraws the status bar
        ' but doesn't call the facade; that happens when editing ends.
        PourcentFraisCombo.Text = pourcentFrais
        If e.ButtonType = SpinButtonItem.NextItem And pourcentFrais + 1 <= 99 Then
            pourcentFrais = pourcentFrais + 1
            PourcentFraisCombo.Text = pourcentFrais
        ElseIf e.ButtonType = SpinButtonItem.PreviousItem And pourcentFrais - 1 >= 0 Then
            pourcentFrais = pourcentFrais - 1
            PourcentFraisCombo.Text = pourcentFrais
        End If

        updateStatusBar()
    End Sub
    Friend Sub PourcentFraisCombo_BeforeEnterEditMode(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles PourcentFraisCombo.BeforeEnterEditMode
        ' The bare number is shown for editing, without the " %" suffix, and selected so that
        ' typing replaces it.
        PourcentFraisCombo.Text = pourcentFrais
        PourcentFraisCombo.SelectAll()

    End Sub
    Friend Sub PourcentFraisCombo_AfterExitEditMode(sender As System.Object, e As System.EventArgs) Handles PourcentFraisCombo.AfterExitEditMode
        ' The " %" suffix comes back once editing ends. The value is then sent to the facade and
        ' the totals are recomputed.
        PourcentFraisCombo.Text = pourcentFrais.ToString & " %"
        facade.setAutresProprietes(pourcentProfit, pourcentAdmin, pourcentTaxes, pourcentDepr, pourcentFrais, TaxesMDCombo.Value, includeFeesInUnitCost)
        updateStatusBar()
    End Sub
    Friend Sub PourcentFraisCombo_BeforeExitEditMode(sender As System.Object, e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles PourcentFraisCombo.BeforeExitEditMode
        ' Only a message is shown on invalid input. e.Cancel is never set, so leaving edit mode
        ' goes ahead anyway.
        If Not ValideEntree.ValidePourcentage(PourcentFraisCombo.Text, pourcentFrais) Then
            MessageBox.Show("Veuillez entrer un nombre entre 0 et 99", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the fees handlers. Profit enters the compounded formula after fees and
    ''' admin.
    ''' </summary>
    Friend Sub PourcentProfitCombo_EditorSpinButtonClick(sender As System.Object, e As SpinButtonClickEventArgs) Handles PourcentProfitCombo.EditorSpinButtonClick
        PourcentProfitCombo.Text = pourcentProfit
        If e.ButtonType = SpinButtonItem.NextItem And pourcentProfit + 1 <= 99 Then
            pourcentProfit = pourcentProfit + 1
            PourcentProfitCombo.Text = pourcentProfit

        ElseIf e.ButtonType = SpinButtonItem.PreviousItem And pourcentProfit - 1 >= 0 Then
            pourcentProfit = pourcentProfit - 1
            PourcentProfitCombo.Text = pourcentProfit
        End If

        updateStatusBar()
    End Sub
    ''' <summary>
    ''' Enter, exit and validation follow the fees handlers exactly, using pourcentProfit.
    ''' </summary>
    Friend Sub PourcentProfitCombo_BeforeEnterEditMode(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles PourcentProfitCombo.BeforeEnterEditMode
        PourcentProfitCombo.Text = pourcentProfit
        PourcentProfitCombo.SelectAll()
    End Sub
    Friend Sub PourcentProfitCombo_AfterExitEditMode(sender As System.Object, e As System.EventArgs) Handles PourcentProfitCombo.AfterExitEditMode
        PourcentProfitCombo.Text = pourcentProfit.ToString & " %"
        facade.setAutresProprietes(pourcentProfit, pourcentAdmin, pourcentTaxes, pourcentDepr, pourcentFrais, TaxesMDCombo.Value, includeFeesInUnitCost)
        updateStatusBar()
    End Sub
    Friend Sub PourcentProfitCombo_BeforeExitEditMode(sender As System.Object, e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles PourcentProfitCombo.BeforeExitEditMode
        If Not ValideEntree.ValidePourcentage(PourcentProfitCombo.Text, pourcentProfit) Then
            MessageBox.Show("Veuillez entrer un nombre entre 0 et 99", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Admin is applied to the base plus fees, before profit. Its handlers mirror the fees ones.
    ''' </summary>
    Friend Sub PourcentAdminCombo_EditorSpinButtonClick(sender As System.Object, e As SpinButtonClickEventArgs) Handles PourcentAdminCombo.EditorSpinButtonClick
        PourcentAdminCombo.Text = pourcentAdmin
        If e.ButtonType = SpinButtonItem.NextItem And pourcentAdmin + 1 <= 99 Then
            pourcentAdmin = pourcentAdmin + 1
            PourcentAdminCombo.Text = pourcentAdmin
        ElseIf e.ButtonType = SpinButtonItem.PreviousItem And pourcentAdmin - 1 >= 0 Then
            pourcentAdmin = pourcentAdmin - 1
            PourcentAdminCombo.Text = pourcentAdmin
        End If

        updateStatusBar()
    End Sub
    Friend Sub PourcentAdminCombo_BeforeEnterEditMode(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles PourcentAdminCombo.BeforeEnterEditMode
        PourcentAdminCombo.Text = pourcentAdmin
        PourcentAdminCombo.SelectAll()
    End Sub
    Friend Sub PourcentAdminCombo_AfterExitEditMode(sender As System.Object, e As System.EventArgs) Handles PourcentAdminCombo.AfterExitEditMode
        PourcentAdminCombo.Text = pourcentAdmin.ToString & " %"
        facade.setAutresProprietes(pourcentProfit, pourcentAdmin, pourcentTaxes, pourcentDepr, pourcentFrais, TaxesMDCombo.Value, includeFeesInUnitCost)
        updateStatusBar()
    End Sub
    Friend Sub PourcentAdminCombo_BeforeExitEditMode(sender As System.Object, e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles PourcentAdminCombo.BeforeExitEditMode
        If Not ValideEntree.ValidePourcentage(PourcentAdminCombo.Text, pourcentAdmin) Then
            MessageBox.Show("Veuillez entrer un nombre entre 0 et 99", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' The depreciation percentage is not a markup. updateStatusBar uses it as a final multiplier
    ''' of (1 - pourcentDepr / 100) on the taxed total.
    ''' </summary>
    Friend Sub PourcentDeprCombo_EditorSpinButtonClick(sender As System.Object, e As SpinButtonClickEventArgs) Handles PourcentDeprCombo.EditorSpinButtonClick
        PourcentDeprCombo.Text = pourcentDepr
        If e.ButtonType = SpinButtonItem.NextItem And pourcentDepr + 1 <= 99 Then
            pourcentDepr = pourcentDepr + 1
            PourcentDeprCombo.Text = pourcentDepr
        ElseIf e.ButtonType = SpinButtonItem.PreviousItem And pourcentDepr - 1 >= 0 Then
            pourcentDepr = pourcentDepr - 1
            PourcentDeprCombo.Text = pourcentDepr
        End If

        updateStatusBar()
    End Sub
    Friend Sub PourcentDeprCombo_BeforeEnterEditMode(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles PourcentDeprCombo.BeforeEnterEditMode
        PourcentDeprCombo.Text = pourcentDepr
        PourcentDeprCombo.SelectAll()
    End Sub
    ''' <summary>
    ''' As with the other percentages, this is the point where depreciation is sent to the facade.
    ''' </summary>
    Friend Sub PourcentDeprCombo_AfterExitEditMode(sender As System.Object, e As System.EventArgs) Handles PourcentDeprCombo.AfterExitEditMode
        PourcentDeprCombo.Text = pourcentDepr.ToString & " %"
        facade.setAutresProprietes(pourcentProfit, pourcentAdmin, pourcentTaxes, pourcentDepr, pourcentFrais, TaxesMDCombo.Value, includeFeesInUnitCost)
        updateStatusBar()
    End Sub
    Friend Sub PourcentDeprCombo_BeforeExitEditMode(sender As System.Object, e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles PourcentDeprCombo.BeforeExitEditMode
        If Not ValideEntree.ValidePourcentage(PourcentDeprCombo.Text, pourcentDepr) Then
            MessageBox.Show("Veuillez entrer un nombre entre 0 et 99", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
#End Region

#Region "Events utilisés dans catalogue.vb"

    ''' <summary>
    ''' A red channel of 255 is read as the button being red, meaning delete mode is on. Each click
    ''' swaps the colour and the visibility of ModeSuppression.
    ''' </summary>
    Friend Sub SupprimerItem_Click(sender As System.Object, e As System.EventArgs) Handles SupprimerItem.Click
        Dim appearanceButton As New Infragistics.Win.Appearance
        appearanceButton.Image = CInt(1)
        If SupprimerItem.Appearance.BackColor.R = 255 Then
            appearanceButton.BackColor = System.Drawing.SystemColors.Control
            appearanceButton.BackColor2 = System.Drawing.SystemColors.Control
            ModeSuppression.Visible = False
        Else
            appearanceButton.BackColor = System.Drawing.Color.Red
            appearanceButton.BackColor2 = System.Drawing.Color.Red
            ModeSuppression.Visible = True
        End If
        SupprimerItem.Appearance = appearanceButton
    End Sub
    Friend Sub AjoutItemBarreBouton_Click(sender As System.Object, e As System.EventArgs) Handles AjoutItemBarreBouton.Click
        ' A height under 200 is taken as the add-item window being collapsed. Its Minimize_Click
        ' handler is called before the window is shown.
        If fenetreAjoutItem.Size.Height < 200 Then
            fenetreAjoutItem.Minimize_Click(Nothing, Nothing)
        End If
        fenetreAjoutItem.Show()

    End Sub
    'Event pour permettre au groupes contenant les items de
    'prendre tous l'espace disponible dans l'ultratabcontrol
    Public Sub ItemsBar_Resize(sender As System.Object, e As System.EventArgs) Handles ItemsBar.Resize
        ' The tab control fills ItemsBar less 24 pixels of height, and the item list follows the
        ' selected tab page's size.
        ListeItemsTabs.Size = New Size(ItemsBar.Size.Width, ItemsBar.Size.Height - 24)
        If Not ListeItemsTabs.SelectedTab Is Nothing Then
            ListeItems.Size = New Size(ListeItemsTabs.SelectedTab.TabPage.Size.Width, ListeItemsTabs.SelectedTab.TabPage.Size.Height)
        End If
        ' Without any groups there is no tab page to match, so the list takes the same size as the
        ' tab control.
        If ListeItems.Groups.Count = 0 Then
            ListeItems.Size = New Size(ItemsBar.Size.Width, ItemsBar.Size.Height - 24)
        End If
    End Sub
    'Event pour que les groupes dans ListeItems suivent
    'le Tab sélectionné  
    Friend Sub ListeItemsTabs_SelectedTabChanged(sender As System.Object, e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles ListeItemsTabs.SelectedTabChanged
        ' Groups are looked up by the selected tab's Key, so each tab key must match a group key
        ' in ListeItems.
        If Not ListeItemsTabs.SelectedTab Is Nothing And Not ListeItems.SelectedGroup Is Nothing Then
            ListeItems.SelectedGroup = ListeItems.Groups(ListeItemsTabs.SelectedTab.Key)
            ListeItems.Refresh()
        End If
    End Sub

#End Region

	'Permet de déplacer une Node vers un autre niveau (deplace un item d'un Niveau ou division à une autre)
	Friend Sub Pieces_SelectionDragStart(sender As System.Object, e As System.EventArgs) Handles Pieces.SelectionDragStart
		' The whole SelectedNodesCollection is the drag payload, and DragDrop reads it back under
		' that same type.
		Pieces.DoDragDrop(Pieces.SelectedNodes, DragDropEffects.Move)
	End Sub

	Friend Sub Pieces_DragDrop(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles Pieces.DragDrop
		Dim sourceNode, destNode As UltraTreeNode
		Dim index As Integer
		Dim coutTotal As Cout
		Dim rootNode As UltraTreeNode

		' The drop target comes from the draw filter's highlighted node, not from the mouse
		' position in the event.
		destNode = UltraTree_DropHightLight_DrawFilter.DropHightLightNode
		Dim selectedNodes = CType(e.Data.GetData(GetType(SelectedNodesCollection)), SelectedNodesCollection)

		If selectedNodes.Count > 0 Then

			' Only the first selected node is moved. Its original parent is kept so the old
			' ancestor chain can be recomputed afterwards.
			sourceNode = selectedNodes(0)
			rootNode = selectedNodes(0).Parent

			Select Case UltraTree_DropHightLight_DrawFilter.DropLinePosition

				Case DropLinePositionEnum.OnNode

					' A drop onto a node follows the hierarchy: Pièce into Appartement or Niveau,
					' Appartement into Niveau, Niveau into Bâtiment, Bâtiment into Projet. Every
					' other pairing is ignored.
					If (sourceNode.DataKey = "Pièce" And (destNode.DataKey = "Appartement" Or destNode.DataKey = "Niveau")) _
			   Or (sourceNode.DataKey = "Appartement" And destNode.DataKey = "Niveau") _
			   Or (sourceNode.DataKey = "Niveau" And destNode.DataKey = "Bâtiment") _
			   Or (sourceNode.DataKey = "Bâtiment" And destNode.DataKey = "Projet") Then

						With sourceNode
							If .Handle.ToInt32 <> destNode.Handle.ToInt32 Then
								.Reposition(destNode.Nodes)
							End If
						End With

						destNode.ExpandAll()
					End If


				Case DropLinePositionEnum.BelowNode
					' Above or below, a node is placed beside the target as a sibling, and only
					' when both nodes have the same DataKey.
					If sourceNode.DataKey = destNode.DataKey Then
						With sourceNode
							If .Handle.ToInt32 <> destNode.Parent.Handle.ToInt32 Then
								.Reposition(destNode, NodePosition.Next)
							End If
						End With
					End If

				Case DropLinePositionEnum.AboveNode
					If sourceNode.DataKey = destNode.DataKey Then
						With sourceNode
							If .Handle.ToInt32 <> destNode.Parent.Handle.ToInt32 Then
								.Reposition(destNode, NodePosition.Previous)
							End If
						End With
					End If
			End Select

			' Costs are rebuilt only when the parent changed. Reordering under the same parent
			' leaves every total as it was.
			If sourceNode.Parent.Handle.ToInt32 <> rootNode.Handle.ToInt32 Then

                'Updater le dirty flag des parents avant
                Dim noeud As UltraTreeNode
                ' The old parent chain is rebuilt bottom-up. Each level's CoutEnfants is summed
                ' afresh from its children, unlike the delta used in modifierCoutNoeud, so each
                ' parent uses values already corrected below it. Every child is marked dirty.
                noeud = rootNode
                While Not noeud Is Nothing

                    coutTotal = New Cout
                    For index = 0 To noeud.Nodes.Count - 1
                        coutTotal += CType(noeud.Nodes(index).Tag, Node).CoutEnfants + CType(noeud.Nodes(index).Tag, Node).CoutNoeud
                        CType(noeud.Nodes(index).Tag, Node).dirty = True
                    Next

                    CType(noeud.Tag, Node).CoutEnfants = coutTotal
                    CType(noeud.Tag, Node).dirty = True
                    noeud = noeud.Parent
                End While


                'Updater le dirty flag des parents après
                noeud = sourceNode.Parent
                While Not noeud Is Nothing

                    coutTotal = New Cout
                    For index = 0 To noeud.Nodes.Count - 1
                        coutTotal += CType(noeud.Nodes(index).Tag, Node).CoutEnfants + CType(noeud.Nodes(index).Tag, Node).CoutNoeud
                        CType(noeud.Nodes(index).Tag, Node).dirty = True
                    Next

                    CType(noeud.Tag, Node).CoutEnfants = coutTotal
                    CType(noeud.Tag, Node).dirty = True
                    noeud = noeud.Parent
                End While
			End If

		End If

		' This cleanup runs on every drop, even when nothing moved. It clears the highlight, marks
		' both searches as stale and runs the check refresh.
		UltraTree_DropHightLight_DrawFilter.ClearDropHighlight()
		nouvelleRecherche = True
		nouvelleRechercheQte = True
		rafraichitVerif()
        ' The save tool is enabled even when the drop was rejected or left the tree unchanged.
        UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True
    End Sub


End Class
