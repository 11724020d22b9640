' Handles the main window's calculation bar, category filter, mode and tax combos. When an item is
' dragged within the calculation bar, the drop handler moves the matching node in the Pieces tree
' so the tree keeps the bar's order. Choosing a category filters the properties window's activity
' grid, keeps or replaces the grid selection, and bolds each tree node that holds an activity of
' that category.
Imports System
Imports System.ComponentModel.Design

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports System.Collections
Imports System.Resources

Partial Public Class MainBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reruns the verification through its button handler, with no sender or arguments, and only
    ''' while its pane is not closed.
    ''' </summary>
    Sub rafraichitVerif()
        If Not UltraDockManager1.ControlPanes("Verification").Closed Then
            VerificationBouton_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub BarreCalcul_ItemDragOver(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemDragOverEventArgs) Handles BarreCalcul.ItemDragOver
        e.DragAction = UltraWinExplorerBar.ItemDragAction.Move

    End Sub

    Private Sub BarreCalcul_QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles BarreCalcul.QueryContinueDrag

        ' Pressing Escape cancels the drag outright.
        If e.EscapePressed Then
            e.Action = DragAction.Cancel
        End If
    End Sub
    Private Sub BarreCalcul_ItemDropped(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemDroppedEventArgs) Handles BarreCalcul.ItemDropped
        Dim nodeADeplacer As UltraTreeNode
        ' The tree order follows the bar order. An item dropped first has no item above it, so its
        ' node goes before the node of the item now second. With a single item in group 0 there is
        ' nothing to reorder. Any other item's node goes after the node of the item just above it.
        If e.Item.Index = 0 Then
            'aka vite
            If BarreCalcul.Groups(0).Items.Count > 1 Then Pieces.GetNodeByKey(e.Item.Key).Reposition(Pieces.GetNodeByKey(BarreCalcul.Groups(0).Items(1).Key), NodePosition.Previous)
        Else
            ' Example: an item dropped at index 3 gets its node placed right after the node of the
            ' item at index 2. Nodes are looked up by the bar items' keys, so each item key must
            ' also be a node key in Pieces.
            Pieces.GetNodeByKey(e.Item.Key).Reposition(Pieces.GetNodeByKey(BarreCalcul.Groups(0).Items(e.Item.Index - 1).Key), NodePosition.Next)
        End If

        nodeADeplacer = Pieces.GetNodeByKey(e.Item.Key)

        ' The new order exists only in memory, so the save tool is enabled.
        UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True
    End Sub

    Sub FiltreCombo_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles FiltreCombo.AfterCloseUp
        Dim gereTousLesItems As Boolean = (FiltreCombo.Rows(0).Selected)
        Dim nouvelleCategorie As String = FiltreCombo.Text


        ' Clearing the conditions first makes each choice replace the previous filter rather than
        ' add to it; with "Toutes catégories" no condition is added and every row shows.
        fenetreProprietesPiece.TableauActivites.DisplayLayout.Bands(0).ColumnFilters("CategItem").FilterConditions.Clear()
        If nouvelleCategorie <> "Toutes catégories" Then
            fenetreProprietesPiece.TableauActivites.DisplayLayout.Bands(0).ColumnFilters("CategItem").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, nouvelleCategorie)
            ' With the Or operator, an empty category lets a row through if its CategItem is
            ' either empty or "Accessoires Divers".
            If nouvelleCategorie = "" Then
                fenetreProprietesPiece.TableauActivites.DisplayLayout.Bands(0).ColumnFilters("CategItem").LogicalOperator = Infragistics.Win.UltraWinGrid.FilterLogicalOperator.Or
                fenetreProprietesPiece.TableauActivites.DisplayLayout.Bands(0).ColumnFilters("CategItem").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, "Accessoires Divers")
            End If
        End If

        Dim atteintLaPremiereItem As Boolean = False
        For Each e2 As Infragistics.Win.UltraWinGrid.UltraGridRow In fenetreProprietesPiece.TableauActivites.Rows.GetFilteredInNonGroupByRows
            If e2.Selected Then
                atteintLaPremiereItem = True
            End If
        Next
        ' If no selected row is left visible, every row is deselected and the first visible row is
        ' activated and selected. With no visible row, the active row is cleared.
        If Not atteintLaPremiereItem Then
            For Each e2 As Infragistics.Win.UltraWinGrid.UltraGridRow In fenetreProprietesPiece.TableauActivites.Rows
                e2.Selected = False
            Next
            If fenetreProprietesPiece.TableauActivites.Rows.GetFilteredInNonGroupByRows.Length > 0 Then
                fenetreProprietesPiece.TableauActivites.Rows.GetFilteredInNonGroupByRows(0).Activate()
                fenetreProprietesPiece.TableauActivites.Rows.GetFilteredInNonGroupByRows(0).Selected = True
            Else
                'aucune rangée visible: aucune signification
                fenetreProprietesPiece.TableauActivites.ActiveRow = Nothing
            End If
        End If

        fenetreProprietesPiece.redimensionne()
        fenetreProprietesPiece.AjusteTotalActivites()

        Dim listeDeToutesLesNodes As New ArrayList

        toutesLesNodes(Pieces, listeDeToutesLesNodes)

        ' Each node's bold is reset to Default before the test, so nodes marked for an earlier
        ' category lose it. The match on categItem is exact, so with an empty category only
        ' activities with an empty category count, not "Accessoires Divers".
        For Each uneNode As UltraTreeNode In listeDeToutesLesNodes
            uneNode.Override.NodeAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.Default
            For Each unAct As activiteSimple In CType(uneNode.Tag, Node).Activites
                If unAct.categItem = nouvelleCategorie Then
                    uneNode.Override.NodeAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    Exit For
                End If
            Next
        Next

        ' Keeps the properties window's own combo showing the same category.
        fenetreProprietesPiece.FiltreCombo.Text = FiltreCombo.Text
    End Sub

    Sub ModeCombo_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModeCombo.AfterCloseUp
        Dim gbc As New Infragistics.Win.Layout.GridBagConstraint
        gbc.Anchor = Infragistics.Win.Layout.AnchorType.NorthWest
        gbc.Fill = Infragistics.Win.Layout.FillType.Both
        ' Example: at a DPI scale of 1.5 the tree's top inset is 78 pixels in FILTER_ON mode and
        ' 39 otherwise.
        If ModeCombo.Value = "FILTER_ON" Then
            gbc.Insets.Top = CInt(52 * VarGlob.dpiScaleGlob)
        Else
            gbc.Insets.Top = CInt(26 * VarGlob.dpiScaleGlob)
        End If

        Me.UltraGridBagLayoutManager1.SetGridBagConstraint(Me.Pieces, gbc)
        Me.UltraGridBagLayoutManager1.PerformLayout()
    End Sub

    Private Sub TaxesMDCombo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TaxesMDCombo.ValueChanged
        ' The combo is bold whenever its value is not True.
        If True = TaxesMDCombo.Value Then
            TaxesMDCombo.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
        Else
            TaxesMDCombo.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        End If
    End Sub


End Class
