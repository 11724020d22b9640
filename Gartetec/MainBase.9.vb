' Handles the room tree, the left item bar and the dimension grids of the main form. Deleting a
' tree node first subtracts its cost from every ancestor. It then records the keys of the node and
' all its descendants in nodesDeletees and removes the subtree bottom-up. Label edits are checked
' against sibling names before the node is marked dirty. Editing the dimension grids drops
' all-zero rows and renumbers the labels, then pushes the rows through facade.setDimensions. Most
' changes enable the "Enregistrer" tool.
Imports System.Web.HttpUtility
Imports System.Threading.Thread
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinToolbars
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Shared
Imports System.Data.SQLite
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinEditors
Imports <xmlns:d="schemas.microsoft.com/data/2011/01/dataservices">
Imports <xmlns:m="schemas.microsoft.com/data/2011/01/metadata">

Partial Public Class MainBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bumps a trailing number, e.g. "Salle 3" gives "Salle 4". If the last space-separated word
    ''' holds any non-digit, " 2" is appended instead, so "Salle" gives "Salle 2" and "Salle 3b"
    ''' gives "Salle 3b 2".
    ''' </summary>
    Public Function incremente(ByVal nomIn As String) As String
        Dim out As String
        Dim splitEntry() As String = nomIn.Split(" "c)
        If System.Text.RegularExpressions.Regex.IsMatch(splitEntry(splitEntry.GetUpperBound(0)), "[^0-9]") Then
            out = nomIn + " 2"
        Else
            Dim intToConvert As Integer = Convert.ToInt32(splitEntry(splitEntry.GetUpperBound(0)))
            Dim chaine As String = ""
            ' Rebuilds every word except the last, each followed by one space, and then adds the
            ' incremented number.
            For index As Integer = 0 To splitEntry.Length - 2
                chaine += splitEntry(index) + " "
            Next
            chaine += (intToConvert + 1).ToString
            out = chaine
        End If
        Return out
    End Function

    Friend Sub ModifieDiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifieDiv.Click
        If Not Pieces.ActiveNode Is Nothing Then
            Pieces.ActiveNode.BringIntoView()
            Pieces.ActiveNode.BeginEdit()
        End If
    End Sub

    ''' <summary>
    ''' Checks the new label against the node's siblings. Duplicate, empty and protected names
    ''' cancel the edit. Only an accepted edit marks the node dirty.
    ''' </summary>
    Friend Sub Pieces_ValidateLabelEdit(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.ValidateLabelEditEventArgs) Handles Pieces.ValidateLabelEdit
        Dim noeudTemp As New UltraTreeNode

        e.StayInEditMode = False
        e.Cancel = False

        ' ParentNodesCollection includes the edited node itself, which the key comparison skips.
        For Each noeudTemp In e.Node.ParentNodesCollection
            If (noeudTemp.Key <> e.Node.Key) And (noeudTemp.Text = e.LabelEditText) Then
                MessageBox.Show("Ce nom est déjà utilisé par une salle située au même endroit", "Nom déjà utilisé", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.LabelEditText = e.OriginalText
                e.Cancel = True
            End If
        Next

        If e.LabelEditText = "" Then
            MessageBox.Show("Ce nom n'est pas valide", "Nom invalide", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End If

        ' "Feuilles Usager" is protected only when the form's runtime type is exactly MainFCalcul.
        If (e.OriginalText = "Feuilles Usager") And (Me.GetType Is GetType(MainFCalcul)) Then
            MessageBox.Show("Ce noeud ne peut pas être modifié", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End If

        If Not e.Cancel Then
            CType(e.Node.Tag, Node).dirty = True
            UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True
        End If
    End Sub

    Friend Overridable Sub Supprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Supprimer.Click
        supprimerNode()
    End Sub

    Public Sub supprimerNode()
        ' suppression de la piece
        Dim currentNode As UltraTreeNode
        Dim noeudTemp As UltraTreeNode
        Dim coutTemp As Cout
        Dim repere As UltraTreeNode
        Dim resultat As DialogResult
        Dim maBoxAreYouSure As CustomDialog
        Dim toutesLesNodeList As ArrayList

        ' The "Projet" node exits before the window refresh at the end of the method. Every other
        ' path, including a refused confirmation, still refreshes.
        If ((Not Pieces.ActiveNode Is Nothing)) Then
            If Pieces.ActiveNode.DataKey = "Projet" Then
                MessageBox.Show("Le projet ne peut pas être effacé", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                maBoxAreYouSure = New CustomDialog
                maBoxAreYouSure.Message().Text = "Désirez-vous vraiment supprimer """ + Pieces.ActiveNode.Text + """ et toutes ses dépendances ?"
                maBoxAreYouSure.ShowDialog()
                ' The result is read before Dispose, so nothing is read from the dialog after
                ' disposal.
                resultat = maBoxAreYouSure.DialogResult
                maBoxAreYouSure.Dispose()

                If resultat = Windows.Forms.DialogResult.Yes Then
                    If Not Pieces.ActiveNode.Parent Is Nothing Then
                        ' The parent is kept so it can become the active node after the deletion.
                        ' A root node leaves repere as Nothing.
                        repere = Pieces.ActiveNode.Parent
                    End If

                    currentNode = Pieces.ActiveNode
                    ' A Cout built by subtracting the node's own cost and its children's cost.
                    ' Adding it to each ancestor's CoutEnfants removes the whole subtree from the
                    ' totals up to the root.
                    coutTemp = New Cout - CType(currentNode.Tag, Node).CoutNoeud - CType(currentNode.Tag, Node).CoutEnfants

                    While Not currentNode.Parent Is Nothing
                        currentNode = currentNode.Parent
                        CType(currentNode.Tag, Node).CoutEnfants += coutTemp
                        CType(currentNode.Tag, Node).dirty = True
                    End While

                    UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True

                    ' recuperation de tous les descendants pour les effacer de la IdiDiv
                    Dim mesNodes As New ArrayList
                    ' Collects every descendant depth-first, so their keys and the node's own key
                    ' all reach nodesDeletees before anything is removed.
                    For Each noeudTemp In Pieces.ActiveNode.Nodes
                        mesNodes.Add(noeudTemp)
                        toutesLesNodes(noeudTemp, mesNodes)
                    Next
                    For i As Integer = 0 To mesNodes.Count - 1
                        nodesDeletees.Add(mesNodes(i).key)
                    Next
                    nodesDeletees.Add(Pieces.ActiveNode.Key)

                    ' Children are removed from the last index down, so removing one does not
                    ' shift the index of those still to be visited.
                    For i As Integer = Pieces.ActiveNode.Nodes.Count - 1 To 0 Step -1
                        supprToutesLesNodes(Pieces.ActiveNode.Nodes(i))
                    Next

                    If Not Pieces.ActiveNode Is Nothing Then
                        Pieces.ActiveNode.ParentNodesCollection.RemoveAt(Pieces.ActiveNode.Index)
                    End If

                    If Not repere Is Nothing Then
                        Pieces.ActiveNode = repere
                    ElseIf Pieces.Nodes.Count > 0 Then ' cas où la node active serait le projet par exemple
                        Pieces.ActiveNode = Pieces.Nodes(0)
                    End If
                End If
            End If
        End If

        'mise a jour des fenetres
        fenetreProprietesPiece.redimensionne()
        updateStatusBar()
    End Sub

    ''' <summary>
    ''' If ModeSuppression is hidden, a click adds the item as an activity on the active node.
    ''' Otherwise it removes the item from the bar. The item's Tag must be an object array with at
    ''' least four elements.
    ''' </summary>
    Friend Sub ListeItems_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles ListeItems.ItemClick ' clic sur la sélection dans la bandeau de gauche
        If Not ModeSuppression.Visible Then 'ajout de l'activité
            If Not Pieces.ActiveNode Is Nothing Then
                ' Tag elements 0 to 3 and nextNoActivite are passed through. The other flags are
                ' fixed at False with an empty string.
                fenetreProprietesPiece.ajouterActivite(e.Item.Key, e.Item.Text, CType(e.Item.Tag, Object())(0), False, False, False, False, "", e.Item.Group.Text, CType(e.Item.Tag, Object())(1), CType(e.Item.Tag, Object())(2), CType(e.Item.Tag, Object())(3), nextNoActivite)
                If fenetreProprietesPiece.TableauCouts.Rows.Count > 0 Then
                    If Not ((fenetreProprietesPiece.TableauCouts.Rows(0).Cells("Unités").Value = "Alloc.") Or (fenetreProprietesPiece.TableauCouts.Rows(0).Cells("Unités").Value = "Unité(s)")) Then
                        Exit Sub
                    End If
                End If
            End If
        Else 'suppression de l'activité
            facade.supprItemBarre(ListeItemsTabs, ListeItems, e.Item.Key)
            ' Calls the resize handler directly with Nothing arguments to relay out the bar after
            ' the item is gone.
            ItemsBar_Resize(Nothing, Nothing)

            UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Pre-order walk that adds each node to the shared list before its descendants. The list keeps
    ''' growing across the recursive calls.
    ''' </summary>
    Public Sub toutesLesNodes(ByVal node As UltraTreeNode, ByRef list As ArrayList)
        Dim noeudTemp As UltraTreeNode
        For Each noeudTemp In node.Nodes
            list.Add(noeudTemp)
            toutesLesNodes(noeudTemp, list)
        Next
    End Sub

    ''' <summary>
    ''' Same walk started from the tree's root nodes, so the list ends with every node of the tree.
    ''' </summary>
    Public Sub toutesLesNodes(ByVal node As UltraTree, ByRef list As ArrayList)
        Dim noeudTemp As UltraTreeNode
        For Each noeudTemp In node.Nodes
            list.Add(noeudTemp)
            toutesLesNodes(noeudTemp, list)
        Next
    End Sub

    ' parcour récursif de toutes les nodes pour les supprimer
    Public Sub supprToutesLesNodes(ByVal node As UltraTreeNode)
        Dim noeudTemp As UltraTreeNode

        ' Post-order. Grandchildren go before their parent, and the reverse index keeps the loop
        ' valid while the collection shrinks.
        For i As Integer = node.Nodes.Count - 1 To 0 Step -1
            noeudTemp = node.Nodes(i)
            supprToutesLesNodes(noeudTemp)
        Next

        node.Remove()
    End Sub

    ''' <summary>
    ''' After a row of the PiPo grid is committed, the results are recalculated. The node is updated
    ''' only if the floor, ceiling, wall or perimeter value changed. Volume is copied but does not
    ''' trigger the update.
    ''' </summary>
    Friend Sub DataGridDimensionsPiPo_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles DataGridDimensionsPiPo.AfterRowUpdate
        Dim noeudTemp As Node

        calculeResultats()
        updateResultatsEtAju()

        If Not Pieces.ActiveNode Is Nothing Then
            noeudTemp = CType(Pieces.ActiveNode.Tag, Node)
            If CType(noeudTemp.SurfacePlafond <> PlafondVal Or _
                        noeudTemp.SurfacePlancher <> PlancherVal Or _
                        noeudTemp.SurfaceMurs <> MursVal Or _
                        noeudTemp.Perimetre <> PerimetreVal, Boolean) Then
                If Not Pieces.ActiveNode Is Nothing Then
                    CType(Pieces.ActiveNode.Tag, Node).SurfacePlancher = PlancherVal
                    CType(Pieces.ActiveNode.Tag, Node).SurfacePlafond = PlafondVal
                    CType(Pieces.ActiveNode.Tag, Node).SurfaceMurs = MursVal
                    CType(Pieces.ActiveNode.Tag, Node).Perimetre = PerimetreVal
                    CType(Pieces.ActiveNode.Tag, Node).Volume = VolumeVal
                    ' The node's stored dimensions are cleared and then refilled row by row from
                    ' the Dimensions grid through facade.setDimensions.
                    CType(Pieces.ActiveNode.Tag, Node).Dimensions.Clear()
                End If

                ajusteTitreFenProp(Pieces.ActiveNode)

                For Each ligne As UltraDataRow In Dimensions.Rows
                    If Not Pieces.ActiveNode Is Nothing Then
                        facade.setDimensions(ligne)
                    End If
                Next
                fenetreProprietesPiece.ajusterQuantitePiece(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drops empty PiPo rows, relabels what remains, and rebuilds the Dimensions grid from it.
    ''' </summary>
    Friend Sub DataGridDimensions_AfterExitEditMode()
        Dim lignesAEffacer As New ArrayList
        For Each ligne As UltraDataRow In DimensionsPiPo.Rows
            ' A row counts as empty when all the other fields add up to zero and HauteurPi is 0 or
            ' 8. Rows are only dropped while a tree node is active.
            If (Not Pieces.ActiveNode Is Nothing) AndAlso ((ligne.GetCellValue("LongueurPi") + ligne.GetCellValue("LongueurPo") + ligne.GetCellValue("LargeurPi") + ligne.GetCellValue("LargeurPo") + ligne.GetCellValue("Murs int.Pi") + ligne.GetCellValue("Murs int.Po") + ligne.GetCellValue("HauteurPo") = 0) And ((ligne.GetCellValue("HauteurPi") = 0) Or (ligne.GetCellValue("HauteurPi") = 8))) Then  ' si toutes les valeurs sont à zéro
                lignesAEffacer.Add(ligne.Index)
            End If
        Next
        For i As Integer = 0 To lignesAEffacer.Count - 1
            ' Indices were collected in ascending order, and each earlier removal shifts later
            ' rows up by one. So for rows 1 and 3, row 1 is removed and then index 3 - 1 = 2.
            DimensionsPiPo.Rows.RemoveAt(lignesAEffacer(i) - i)
        Next

        For Each ligne As UltraDataRow In DimensionsPiPo.Rows
            ' Every row is first labelled "Ext. " plus its index. Then row 0 becomes "Partie
            ' princ.", and with exactly two rows, row 1 becomes plain "Ext.".
            ligne.SetCellValue("Label", "Ext. " + ligne.Index.ToString)
        Next
        If DimensionsPiPo.Rows.Count > 0 Then
            DimensionsPiPo.Rows(0).SetCellValue(0, "Partie princ.")
            If DimensionsPiPo.Rows.Count = 2 Then
                DimensionsPiPo.Rows(1).SetCellValue(0, "Ext.")
            End If
        End If

        Dimensions.Rows.Clear()
        For indexLigne As Integer = 0 To DimensionsPiPo.Rows.Count - 1
            Dimensions.Rows.Add()

            ' Operator precedence divides only the Po part by 12, e.g. LongueurPi 10 and
            ' LongueurPo 6 give 10 + 6/12 = 10.5. Values are parsed with frLocaleGlob.
            Dimensions.Rows(indexLigne).SetCellValue("Longueur", Convert.ToDouble(DimensionsPiPo.Rows(indexLigne).GetCellValue("LongueurPi"), frLocaleGlob) + Convert.ToDouble(DimensionsPiPo.Rows(indexLigne).GetCellValue("LongueurPo"), frLocaleGlob) / 12)
            Dimensions.Rows(indexLigne).SetCellValue("Largeur", Convert.ToDouble(DimensionsPiPo.Rows(indexLigne).GetCellValue("LargeurPi"), frLocaleGlob) + Convert.ToDouble(DimensionsPiPo.Rows(indexLigne).GetCellValue("LargeurPo"), frLocaleGlob) / 12)
            Dimensions.Rows(indexLigne).SetCellValue("Hauteur", Convert.ToDouble(DimensionsPiPo.Rows(indexLigne).GetCellValue("HauteurPi"), frLocaleGlob) + Convert.ToDouble(DimensionsPiPo.Rows(indexLigne).GetCellValue("HauteurPo"), frLocaleGlob) / 12)
            Dimensions.Rows(indexLigne).SetCellValue("Murs int.", Convert.ToDouble(DimensionsPiPo.Rows(indexLigne).GetCellValue("Murs int.Pi"), frLocaleGlob) + Convert.ToDouble(DimensionsPiPo.Rows(indexLigne).GetCellValue("Murs int.Po"), frLocaleGlob) / 12)
            ' Decalage is always reset to zero, so any earlier value in Dimensions is lost on
            ' rebuild.
            Dimensions.Rows(indexLigne).SetCellValue("Decalage", 0.0)
        Next

    End Sub

    ''' <summary>
    ''' Same cleanup as the PiPo version, but applied to the Dimensions grid directly through column
    ''' positions 1 to 4. The node's stored dimensions are cleared first.
    ''' </summary>
    Friend Sub PUSBON_DataGridDimensions_AfterExitEditMode()
        Dim lignesAEffacer As New ArrayList

        facade.clearDimensions()

        ajusteTitreFenProp(Pieces.ActiveNode)
        For Each ligne As UltraDataRow In Dimensions.Rows
            ' Columns 1, 2 and 4 must add up to zero, and column 3 must hold 0 or 8, for a row to
            ' be dropped.
            If (Not Pieces.ActiveNode Is Nothing) AndAlso ((ligne.GetCellValue(1) + ligne.GetCellValue(2) + ligne.GetCellValue(4) = 0) And ((ligne.GetCellValue(3) = 0) Or (ligne.GetCellValue(3) = 8))) Then  ' si toutes les valeurs sont à zéro
                lignesAEffacer.Add(ligne.Index)
            End If
        Next
        For i As Integer = 0 To lignesAEffacer.Count - 1
            Dimensions.Rows.RemoveAt(lignesAEffacer(i) - i)
        Next

        ' Rows go to facade.setDimensions before the labels below are rewritten, so the labels
        ' they carry are the ones from before this pass.
        For Each ligne As UltraDataRow In Dimensions.Rows
            If Not Pieces.ActiveNode Is Nothing Then
                facade.setDimensions(ligne)
            End If
        Next

        For Each ligne As UltraDataRow In Dimensions.Rows
            ligne.SetCellValue("Label", "Ext. " + ligne.Index.ToString)
        Next
        If Dimensions.Rows.Count > 0 Then
            Dimensions.Rows(0).SetCellValue(0, "Partie princ.")
            If Dimensions.Rows.Count = 2 Then
                Dimensions.Rows(1).SetCellValue(0, "Ext.")
            End If
        End If
        ' Results are recalculated only after the grid is final, then shown and used to adjust the
        ' room quantity.
        calculeResultats()

        updateResultatsEtAju()

        fenetreProprietesPiece.ajusterQuantitePiece(True)
    End Sub

End Class
