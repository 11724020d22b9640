' Implements the main form's project-wide find and replace: a text search over activity
' descriptions or item names, a quantity and unit-cost search over cost rows, and a percentage
' adjustment of unit costs. Each "next" handler checks a new-search flag; when the flag is set, it
' gathers the tree's nodes and asks facade for a result list. It then shows one result per call
' and advances an index. Each result is an Object array holding a tree node and an activity row
' index, plus a line number for costs. Replace handlers change the current selection, then call
' their "next" handler. Replace-all handlers force a fresh search and repeat replace until the
' index runs past the end.
Imports Infragistics.Win.UltraWinTree

Partial Public Class MainBase
    Inherits System.Windows.Forms.Form

#Region "Rechercher-remplacer"

#End Region

    ''' <summary>
    ''' Shows the result at indexRecherche and moves the index on. Once the index reaches the end,
    ''' it shows a closing message and sets nouvelleRecherche so the next call searches again.
    ''' </summary>
    Friend Sub BoutonSuivant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonSuivant.Click
        If Pieces.ActiveNode Is Nothing Then Exit Sub

        ' Any filter other than the combo's first row is reset before each step, including steps
        ' that reuse the existing results.
        If FiltreCombo.Rows(0).Selected = False Then
            resetFiltre()
        End If

        ' A fresh search happens only while nouvelleRecherche is set. The result list is then
        ' rebuilt from scratch and the index restarts at 0.
        If nouvelleRecherche Then
            facade.setListeActivites(CType(Pieces.ActiveNode.Tag, Node).Activites, fenetreProprietesPiece.TableauActivites)
            Dim nodeEnum As Infragistics.Win.UltraWinTree.NodeEnumerator
            Dim arrayNode As ArrayList
            arrayNode = New ArrayList
            ' Only the root collection is enumerated here. Each root node is added, and then
            ' toutesLesNodes is given the same list to extend.
            nodeEnum = Pieces.Nodes.GetEnumerator
            Do While nodeEnum.MoveNext
                Dim myNode As UltraTreeNode
                myNode = nodeEnum.Current
                arrayNode.Add(myNode)
                toutesLesNodes(myNode, arrayNode)
            Loop

            ' Each result element is read below as an Object array: element 0 is the tree node to
            ' activate, and element 1 is the row index in TableauActivites.
            resultatsRecherche = facade.recherche(ChampRechercheCombo.Text, ValeurRecherchee.Text, arrayNode)
            indexRecherche = 0
        End If

        ' Cleared so that later clicks walk the same result list rather than searching again.
        nouvelleRecherche = False
        If Not resultatsRecherche Is Nothing Then
            If indexRecherche < resultatsRecherche.Count Then
                ' Only these two field texts are handled. Any other combo text shows nothing and
                ' leaves indexRecherche where it is.
                Select Case ChampRechercheCombo.Text
                    Case "Description d'une activité"
                        Pieces.ActiveNode = CType(resultatsRecherche(indexRecherche), Object())(0)
                        If Not Pieces.ActiveNode Is Nothing Then
                            Pieces.ActiveNode.Selected = True
                        End If


                        ' The loop count is fixed at the start, and Rows(0) is cleared each pass
                        ' because deselecting shrinks the Selected collection. With 3 selected
                        ' rows, three passes each clear the first one.
                        For i As Integer = 0 To fenetreProprietesPiece.TableauActivites.Selected.Rows.Count - 1
                            fenetreProprietesPiece.TableauActivites.Selected.Rows(0).Selected = False
                        Next


                        ' The row index comes from element 1 of the current result. The row is
                        ' activated first, and then the active row is selected.
                        fenetreProprietesPiece.TableauActivites.Rows(CInt(CType(resultatsRecherche(indexRecherche), Object())(1))).Activate()

                        If Not fenetreProprietesPiece.TableauActivites.ActiveRow Is Nothing Then
                            fenetreProprietesPiece.TableauActivites.ActiveRow.Selected = True
                        End If

                        fenetreProprietesPiece.DescriptionText.Focus()
                        ' The match is highlighted only if the field is in edit mode after Focus.
                        ' The first case-insensitive occurrence is used, and its length equals the
                        ' search text's length. For "Pose de Porte" and the search "porte", the
                        ' selection starts at 8 with length 5.
                        If fenetreProprietesPiece.DescriptionText.IsInEditMode Then

                            Dim index As Integer


                            'Sélectionne le texte
                            index = fenetreProprietesPiece.DescriptionText.Text.ToUpper.IndexOf(ValeurRecherchee.Text.ToUpper)
                            fenetreProprietesPiece.DescriptionText.SelectionStart = index
                            fenetreProprietesPiece.DescriptionText.SelectionLength = ValeurRecherchee.Text.Length

                        End If
                        ' Advancing and leaving here keeps the end-of-results branch from running
                        ' on this call.
                        indexRecherche += 1
                        Exit Sub


                    ' Same steps as the description case, but the match is highlighted in the
                    ' item-name field.
                    Case "Nom d'item"
                        Pieces.ActiveNode = CType(resultatsRecherche(indexRecherche), Object())(0)
                        If Not Pieces.ActiveNode Is Nothing Then
                            Pieces.ActiveNode.Selected = True
                        End If

                        For i As Integer = 0 To fenetreProprietesPiece.TableauActivites.Selected.Rows.Count - 1
                            fenetreProprietesPiece.TableauActivites.Selected.Rows(0).Selected = False
                        Next
                        fenetreProprietesPiece.TableauActivites.Rows(CInt(CType(resultatsRecherche(indexRecherche), Object())(1))).Activate()

                        If Not fenetreProprietesPiece.TableauActivites.ActiveRow Is Nothing Then
                            fenetreProprietesPiece.TableauActivites.ActiveRow.Selected = True
                        End If

                        fenetreProprietesPiece.nomItemText.Focus()
                        If fenetreProprietesPiece.nomItemText.IsInEditMode Then
                            Dim index As Integer
                            index = fenetreProprietesPiece.nomItemText.Text.ToUpper.IndexOf(ValeurRecherchee.Text.ToUpper)
                            fenetreProprietesPiece.nomItemText.SelectionStart = index
                            fenetreProprietesPiece.nomItemText.SelectionLength = ValeurRecherchee.Text.Length

                        End If
                        indexRecherche += 1
                        Exit Sub

                End Select

            Else
                ' Reached when the index equals the count, i.e. every result has been shown.
                Dim msg As String = "Recherche terminée à travers le projet"
                ' e is Nothing only along the replace-all chain. In that case the message reports
                ' the total number of results as the replacement count.
                If e Is Nothing Then
                    msg += vbCrLf & resultatsRecherche.Count.ToString & " remplacements"
                End If
                MessageBox.Show(msg, "Recherche terminée", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The next click on "next" starts a new search from the first result.
                nouvelleRecherche = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the selected text in whichever editor is in edit mode, then moves to the next
    ''' result. Nothing is replaced if the selection no longer equals the search text.
    ''' </summary>
    Friend Sub BoutonRemplacer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonRemplacer.Click

        If Not fenetreProprietesPiece.TableauCouts Is Nothing Then
            ' The cost cell comparison is case-sensitive, unlike the two text fields below. The
            ' row is committed right after its text changes.
            If Not fenetreProprietesPiece.TableauCouts.ActiveCell Is Nothing AndAlso fenetreProprietesPiece.TableauCouts.ActiveCell.IsInEditMode AndAlso fenetreProprietesPiece.TableauCouts.ActiveCell.SelText = ValeurRecherchee.Text Then
                fenetreProprietesPiece.TableauCouts.ActiveCell.SelText = ValeurRemplacement.Text
                fenetreProprietesPiece.TableauCouts.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.CommitRow)

            End If
        End If

        If fenetreProprietesPiece.DescriptionText.IsInEditMode Then
            ' A case-insensitive comparison, matching the ToUpper search used when the text was
            ' highlighted.
            If fenetreProprietesPiece.DescriptionText.SelectedText.ToUpper = ValeurRecherchee.Text.ToUpper Then
                fenetreProprietesPiece.DescriptionText.SelectedText = ValeurRemplacement.Text
            End If
        End If


        If fenetreProprietesPiece.nomItemText.IsInEditMode Then
            If fenetreProprietesPiece.nomItemText.SelectedText.ToUpper = ValeurRecherchee.Text.ToUpper Then
                fenetreProprietesPiece.nomItemText.SelectedText = ValeurRemplacement.Text
            End If
        End If

        ' e is passed through unchanged. From a user click it is not Nothing, so the closing
        ' message omits the count.
        BoutonSuivant_Click(Nothing, e)
    End Sub

    ''' <summary>
    ''' Calls replace once per result. With 3 results, the first "next" call shows result 0 and sets
    ''' the index to 1. Each of the three replace calls then replaces the current result and shows
    ''' the next. The third reaches index 3, which equals the count, and shows "3 remplacements".
    ''' With 0 results, the first call already reports "0 remplacements" and the loop does not run.
    ''' </summary>
    Friend Sub BoutonRemplacerTout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonRemplacerTout.Click
        nouvelleRecherche = True
        BoutonSuivant_Click(Nothing, Nothing)
        If resultatsRecherche Is Nothing Then Exit Sub
        For i As Integer = 0 To resultatsRecherche.Count - 1
            BoutonRemplacer_Click(Nothing, Nothing)
        Next
    End Sub

    ''' <summary>
    ''' The three quantity buttons are enabled only while the activity description is non-empty.
    ''' Changing it also forces a new quantity search.
    ''' </summary>
    Friend Sub DescriptionActivite_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescriptionActivite.ValueChanged
        If DescriptionActivite.Text = "" Then
            BoutonSuivantQte.Enabled = False
            BoutonRemplacerQte.Enabled = False
            BoutonRemplacerToutQte.Enabled = False
        Else
            BoutonSuivantQte.Enabled = True
            BoutonRemplacerQte.Enabled = True
            BoutonRemplacerToutQte.Enabled = True
        End If

        nouvelleRechercheQte = True
    End Sub

    ''' <summary>
    ''' Works like the text "next" handler, but without the filter reset. The search criteria come
    ''' from the description, the cost type and the parsed numbers held in two Tags.
    ''' </summary>
    Friend Sub BoutonSuivantQte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonSuivantQte.Click
        If Pieces.ActiveNode Is Nothing Then Exit Sub

        If nouvelleRechercheQte Then
            facade.setListeActivites(CType(Pieces.ActiveNode.Tag, Node).Activites, fenetreProprietesPiece.TableauActivites)
            Dim nodeEnum As Infragistics.Win.UltraWinTree.NodeEnumerator
            Dim arrayNode As ArrayList

            arrayNode = New ArrayList
            nodeEnum = Pieces.Nodes.GetEnumerator
            Do While nodeEnum.MoveNext
                Dim myNode As UltraTreeNode
                myNode = nodeEnum.Current
                arrayNode.Add(myNode)
                toutesLesNodes(myNode, arrayNode)
            Loop

            ' The Tags hold the values written by the BeforeExitEditMode handlers below, or
            ' Nothing when a field was left blank.
            resultatsRechercheQte = facade.rechercheQte(DescriptionActivite.Text, ComboTypeCout.Text, QteRecherchee.Tag, CoutRecherche.Tag, arrayNode)
            indexRechercheQte = 0
        End If

        nouvelleRechercheQte = False

        If Not resultatsRechercheQte Is Nothing Then
            If indexRechercheQte < resultatsRechercheQte.Count Then
                Pieces.ActiveNode = CType(resultatsRechercheQte(indexRechercheQte), Object())(0)
                If Not Pieces.ActiveNode Is Nothing Then
                    Pieces.ActiveNode.Selected = True
                End If


                For i As Integer = 0 To fenetreProprietesPiece.TableauActivites.Selected.Rows.Count - 1
                    fenetreProprietesPiece.TableauActivites.Selected.Rows(0).Selected = False
                Next

                fenetreProprietesPiece.TableauActivites.Rows(CInt(CType(resultatsRechercheQte(indexRechercheQte), Object())(1))).Activate()

                If Not fenetreProprietesPiece.TableauActivites.ActiveRow Is Nothing Then
                    fenetreProprietesPiece.TableauActivites.ActiveRow.Selected = True
                End If

                Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
                ' Element 2 of the result is compared with each cost row's NoLigne. Matching rows
                ' are activated and selected, and all others are deselected. The comparison is
                ' late-bound on Object values.
                For Each row In fenetreProprietesPiece.TableauCouts.Rows
                    If row.Cells.Item("NoLigne").Value = CType(resultatsRechercheQte(indexRechercheQte), Object())(2) Then
                        row.Activate()
                        row.Selected = True
                    Else
                        row.Selected = False
                    End If
                Next

                ' Advances only when a result was shown. The end-of-results branch mirrors the
                ' text search.
                indexRechercheQte += 1
            Else
                Dim msg As String = "Recherche terminée à travers le projet"
                If e Is Nothing Then
                    msg += vbCrLf & resultatsRechercheQte.Count.ToString & " remplacements"
                End If
                MessageBox.Show(msg, "Recherche terminée", MessageBoxButtons.OK, MessageBoxIcon.Information)
                nouvelleRechercheQte = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' The buttons depend on the description text, not on the quantity just edited. The flag still
    ''' forces a new search.
    ''' </summary>
    Friend Sub QteRecherchee_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles QteRecherchee.ValueChanged
        If DescriptionActivite.Text = "" Then
            BoutonSuivantQte.Enabled = False
            BoutonRemplacerQte.Enabled = False
            BoutonRemplacerToutQte.Enabled = False
        Else
            BoutonSuivantQte.Enabled = True
            BoutonRemplacerQte.Enabled = True
            BoutonRemplacerToutQte.Enabled = True
        End If

        nouvelleRechercheQte = True
    End Sub

    Friend Sub CoutRecherche_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoutRecherche.ValueChanged
        If DescriptionActivite.Text = "" Then
            BoutonSuivantQte.Enabled = False
            BoutonRemplacerQte.Enabled = False
            BoutonRemplacerToutQte.Enabled = False
        Else
            BoutonSuivantQte.Enabled = True
            BoutonRemplacerQte.Enabled = True
            BoutonRemplacerToutQte.Enabled = True
        End If

        nouvelleRechercheQte = True
    End Sub

    ''' <summary>
    ''' After validation passes, the text is rebuilt from the Tag: blank when the Tag is Nothing,
    ''' otherwise the number in N2 format.
    ''' </summary>
    Friend Sub QteRecherchee_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles QteRecherchee.BeforeExitEditMode
        If ValideEntree.validedoubleOuRien(QteRecherchee.Text, QteRecherchee.Tag) Then
            If QteRecherchee.Tag Is Nothing Then
                QteRecherchee.Text = ""
            Else
                ' N2 gives two decimals with group separators, so 1234.5 shows as 1,234.50 under
                ' an English culture.
                QteRecherchee.Text = CDbl(QteRecherchee.Tag).ToString("N2")
            End If
        Else
            ' e.Cancel is not set, so edit mode still ends with the rejected text in place.
            MessageBox.Show("Ce n'est pas un nombre valide", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Friend Sub QteRemplacee_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles QteRemplacee.BeforeExitEditMode
        If ValideEntree.validedoubleOuRien(QteRemplacee.Text, QteRemplacee.Tag) Then
            If QteRemplacee.Tag Is Nothing Then
                QteRemplacee.Text = ""
            Else
                QteRemplacee.Text = CDbl(QteRemplacee.Tag).ToString("N2")
            End If
        Else
            MessageBox.Show("Ce n'est pas un nombre valide", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Friend Sub CoutRemplace_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles CoutRemplace.BeforeExitEditMode
        If ValideEntree.validedoubleOuRien(CoutRemplace.Text, CoutRemplace.Tag) Then
            If CoutRemplace.Tag Is Nothing Then
                CoutRemplace.Text = ""
            Else
                ' The two cost fields use the C2 currency format instead of N2.
                CoutRemplace.Text = CDbl(CoutRemplace.Tag).ToString("C2")
            End If
        Else
            MessageBox.Show("Ce n'est pas un nombre valide", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Friend Sub CoutRecherche_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles CoutRecherche.BeforeExitEditMode
        If ValideEntree.validedoubleOuRien(CoutRecherche.Text, CoutRecherche.Tag) Then
            If CoutRecherche.Tag Is Nothing Then
                CoutRecherche.Text = ""
            Else
                CoutRecherche.Text = CDbl(CoutRecherche.Tag).ToString("C2")
            End If
        Else
            MessageBox.Show("Ce n'est pas un nombre valide", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Acts only on the first selected cost row. If no row is selected, nothing changes and the
    ''' search does not advance.
    ''' </summary>
    Friend Sub BoutonRemplacerQte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonRemplacerQte.Click
        If fenetreProprietesPiece.TableauCouts.Selected.Rows.Count > 0 Then
            If Not QteRemplacee.Tag Is Nothing Then
                ' A replacement column is written only when its field's Tag holds a value, so a
                ' blank field leaves that column unchanged.
                fenetreProprietesPiece.TableauCouts.Selected.Rows(0).Cells("Quantité").Value = CDbl(QteRemplacee.Tag)
                ' The cell is marked as a manual quantity: QuantiteAuto is set to False and the
                ' text is shown in blue.
                fenetreProprietesPiece.TableauCouts.Selected.Rows(0).Cells("QuantiteAuto").Value = False
                fenetreProprietesPiece.TableauCouts.Selected.Rows(0).Cells("Quantité").Appearance.ForeColor = System.Drawing.Color.Blue
            End If

            If Not CoutRemplace.Tag Is Nothing Then
                fenetreProprietesPiece.TableauCouts.Selected.Rows(0).Cells("Coût unitaire").Value = CDbl(CoutRemplace.Tag)
            End If
            ' coutRowUpdate runs once, after both columns have been written.
            fenetreProprietesPiece.coutRowUpdate(fenetreProprietesPiece.TableauCouts.Selected.Rows(0))

            ' Keeps the current result list so that the following call moves to the next result
            ' instead of searching again.
            nouvelleRechercheQte = False
            BoutonSuivantQte_Click(Nothing, e)
        End If


    End Sub

    ''' <summary>
    ''' Replaces every quantity result while a progress window is shown. With 4 results, "next"
    ''' first shows result 0. The loop then runs for i = 0 to 2, replacing results 0 to 2. A final
    ''' replace after the loop handles result 3 and reaches the closing "4 remplacements" message.
    ''' </summary>
    Friend Sub BoutonRemplacerToutQte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonRemplacerToutQte.Click
        If Pieces.ActiveNode Is Nothing Then Exit Sub
        pb.Message.Text = "Remplacement en cours..."
        pb.UltraProgressBar1.Value = 0
        pb.Show()
        ' Lets the progress window paint before the replacement loop runs on the UI thread.
        Application.DoEvents()

        nouvelleRechercheQte = True
        BoutonSuivantQte_Click(Nothing, Nothing)

        Dim pourcent As Integer = 0


        For i As Integer = 0 To resultatsRechercheQte.Count - 2

            ' The percentage uses the full count, so with 3 results the values are 0 and 33 (CInt
            ' of 33.33).
            pourcent = CInt(i * 100 / resultatsRechercheQte.Count)
            If pourcent > 100 Then
                pourcent = 99
            End If
            pb.UltraProgressBar1.Value = pourcent
            BoutonRemplacerQte_Click(Nothing, Nothing)
        Next

        pb.Hide()

        ' The last replacement runs after the progress window is hidden, so the closing message
        ' box appears once the window is gone.
        If Not resultatsRechercheQte Is Nothing AndAlso resultatsRechercheQte.Count > 0 Then
            BoutonRemplacerQte_Click(Nothing, Nothing)
        End If


    End Sub


    ''' <summary>
    ''' Applies a percentage change to unit costs across every node in the tree, refreshes the
    ''' active node's activities and totals, and returns the Integer given back by facade.
    ''' Pieces.ActiveNode must be set, because its Tag is cast before any check.
    ''' </summary>
    Friend Function AjusterToutCout(ByVal tauxAjustement As Double) As Integer
        facade.setListeActivites(CType(Pieces.ActiveNode.Tag, Node).Activites, fenetreProprietesPiece.TableauActivites)

        Dim nodeEnum As Infragistics.Win.UltraWinTree.NodeEnumerator
        Dim arrayNode As ArrayList

        arrayNode = New ArrayList
        nodeEnum = Pieces.Nodes.GetEnumerator
        Do While nodeEnum.MoveNext
            Dim myNode As UltraTreeNode
            myNode = nodeEnum.Current
            arrayNode.Add(myNode)
            toutesLesNodes(myNode, arrayNode)
        Loop

        Dim res As Integer
        ' The node list is passed as an array together with the form itself.
        res = facade.changeCoutUniPourcentProj(Me, arrayNode.ToArray, tauxAjustement)
        ' Called after the project-wide change so that the active node's activity data reflects
        ' the new costs before totals are adjusted.
        facade.getListeActivites(fenetreProprietesPiece.DataActivites, CType(Pieces.ActiveNode.Tag, Node).Activites)

        fenetreProprietesPiece.AjusteTotalActivites()

        ' Costs are recalculated from the first root node, and then the status bar is updated.
        CalculeCoutNoeud(Pieces.Nodes.Item(0))
        updateStatusBar()
        Return res

    End Function

End Class
