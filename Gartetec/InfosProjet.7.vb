' Keeps six groups of contact cards (Client, Ass, Exp, Pro, Four, ST) in step with their tabbed
' editors on the project info form, and keeps the tall form scrollable. Each group pairs a tab
' control with an ArrayList of cards: the tab at index i edits the card at index i, so both must
' keep the same length and order. When the tab changes, the text in the group's shared editors is
' written into the card of the tab being left, then refilled from the card of the tab being
' entered. Deleting removes a tab and its card together, or resets a lone tab to an empty card.
' Any group or form resize recomputes Panel1's height and the scroll range, which the scroll bar
' and mouse wheel then use to slide Panel1 up or down.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ColumnStyle
Imports Mono.Data.SqliteClient.SqliteConnection
Imports Mono.Data.SqliteClient.SqliteCommand
Imports Mono.Data.SqliteClient.SqliteDataAdapter
Imports System.Data.SQLite
Imports Infragistics.Win


Partial Public Class InfosProjet
    Inherits System.Windows.Forms.Form

    'Form des infos du projet:
    'ci dessous = pour le groupe Exp:

    'sub ci-dessous = tab modifiés
    Private Sub Tabs_SelectedTabChanging(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangingEventArgs)
        ' While this event runs, SelectedTab is still the tab being left, so its card receives the
        ' editors' current text before the editors are overwritten further down.
        Dim CurrentTab As Infragistics.Win.UltraWinTabControl.UltraTab = CType(CType(sender, Infragistics.Win.UltraWinTabControl.UltraTabControl).SelectedTab, Infragistics.Win.UltraWinTabControl.UltraTab)
        ' This is the tab about to be shown. Its Index must be below the card count of the list.
        ' BoutonOK_Click passes no event args: then there is no tab to show, only the current one to save.
        Dim newTab As Infragistics.Win.UltraWinTabControl.UltraTab = If(e Is Nothing, Nothing, CType(e, Infragistics.Win.UltraWinTabControl.CancelableTabEventArgs).Tab)
        ' Holds a reference to one of the form's card lists, not a copy, so every assignment
        ' through it changes that group's stored cards directly.
        Dim myCardOggetRef As ArrayList

        'determine le groupe traité (lequels?):
        Select Case CType(sender, Infragistics.Win.UltraWinTabControl.UltraTabControl).Name
            Case "TabsClient"
                myCardOggetRef = cardsClient
            Case "TabsAss"
                myCardOggetRef = cardsAss
            Case "TabsExp"
                myCardOggetRef = cardsExp
            Case "TabsPro"
                myCardOggetRef = cardsPro
            Case "TabsFour"
                myCardOggetRef = cardsFour
            Case "TabsST"
                myCardOggetRef = cardsST
            Case Else
        End Select

        'retient les infos du tab actuel seulement si son existant(car si le premier, n'éxiste pas.
        If CurrentTab IsNot Nothing Then
            '=> sauve les infos:
            Dim Myctrl As Windows.Forms.Control
            ' Only SharedControls are scanned because one set of editors serves every tab of the
            ' group. Card items are typed as Object in the ArrayList, so members such as Type or
            ' Ville are resolved by late binding at run time.
            For Each Myctrl In CType(sender, Infragistics.Win.UltraWinTabControl.UltraTabControl).SharedControls
                ' Any shared control whose name begins with "Type" feeds the card's Type from its
                ' Text, whatever kind of control it is.
                If Myctrl.Name.StartsWith("Type") Then
                    myCardOggetRef.Item(CurrentTab.Index).Type = _
                        Myctrl.Text
                End If
                ' The type test is an exact match, so only controls of exactly UltraGroupBox are
                ' searched, and editors are looked up one level down inside them.
                If Myctrl.GetType Is GetType(Infragistics.Win.Misc.UltraGroupBox) Then
                    Dim Myctrl2 As Windows.Forms.Control
                    For Each Myctrl2 In CType(Myctrl, Infragistics.Win.Misc.UltraGroupBox).Controls
                        ' Matching is by name prefix, so any editor name that begins with a field
                        ' name, whatever follows, maps to that field. A matching control that is
                        ' not an UltraTextEditor makes the cast throw.
                        If Myctrl2.Name.StartsWith("NomFiche") Then
                            myCardOggetRef.Item(CurrentTab.Index).nomFiche = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("NomCompagnie") Then
                            myCardOggetRef.Item(CurrentTab.Index).NomCompagnie = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("PrenomPersonne") Then
                            myCardOggetRef.Item(CurrentTab.Index).PrenomPersonne = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("NomPersonne") Then
                            myCardOggetRef.Item(CurrentTab.Index).NomPersonne = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("Poste") And Not Myctrl2.Name.StartsWith("PosteT") Then
                            myCardOggetRef.Item(CurrentTab.Index).Poste = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("NoRue") Then
                            myCardOggetRef.Item(CurrentTab.Index).NoRue = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("Ville") Then
                            myCardOggetRef.Item(CurrentTab.Index).Ville = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("Province") Then
                            myCardOggetRef.Item(CurrentTab.Index).Province = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("Pays") Then
                            myCardOggetRef.Item(CurrentTab.Index).Pays = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("CodePostal") Then
                            myCardOggetRef.Item(CurrentTab.Index).CodePostal = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("TelTravail") And Not Myctrl2.Name.StartsWith("TelTravail2") Then
                            myCardOggetRef.Item(CurrentTab.Index).TelTravail = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("TelMaison") Then
                            myCardOggetRef.Item(CurrentTab.Index).TelMaison = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("Cell") Then
                            myCardOggetRef.Item(CurrentTab.Index).Cell = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("Fax") Then
                            myCardOggetRef.Item(CurrentTab.Index).Fax = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("Courriel") Then
                            myCardOggetRef.Item(CurrentTab.Index).Courriel = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("Notes") Then
                            myCardOggetRef.Item(CurrentTab.Index).Notes = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("www") Then
                            myCardOggetRef.Item(CurrentTab.Index).www = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("TelTravail2") Then
                            myCardOggetRef.Item(CurrentTab.Index).TelTravail2 = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("PosteTravail") And Not Myctrl2.Name.StartsWith("PosteTravail2") Then
                            myCardOggetRef.Item(CurrentTab.Index).PosteTravail = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        ElseIf Myctrl2.Name.StartsWith("PosteTravail2") Then
                            myCardOggetRef.Item(CurrentTab.Index).PosteTravail2 = _
                                CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text
                        End If
                    Next
                End If
            Next
        End If

        'Affiche les infos data du tab visé:
        If newTab IsNot Nothing Then
            '==> maj le form<==:
            Dim Myctrl As Windows.Forms.Control
            ' Fills the same shared editors from the entering tab's card, found at newTab.Index in
            ' the same list used for saving.
            For Each Myctrl In CType(sender, Infragistics.Win.UltraWinTabControl.UltraTabControl).SharedControls
                If Myctrl.Name.StartsWith("Type") Then
                    Myctrl.Text = myCardOggetRef.Item(newTab.Index).Type
                End If
                If Myctrl.GetType Is GetType(Infragistics.Win.Misc.UltraGroupBox) Then
                    Dim Myctrl2 As Windows.Forms.Control
                    For Each Myctrl2 In CType(Myctrl, Infragistics.Win.Misc.UltraGroupBox).Controls
                        ' Unlike the save loop, each field here has its own If rather than an
                        ' ElseIf chain. A name that matched several prefixes would be written
                        ' several times, with the last matching If winning.
                        If Myctrl2.Name.StartsWith("NomFiche") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).nomFiche
                        End If
                        If Myctrl2.Name.StartsWith("NomCompagnie") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).NomCompagnie
                        End If
                        If Myctrl2.Name.StartsWith("PrenomPersonne") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).PrenomPersonne
                        End If
                        If Myctrl2.Name.StartsWith("NomPersonne") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).NomPersonne
                        End If
                        ' The "PosteT" exclusion keeps PosteTravail and PosteTravail2 editors from
                        ' receiving the Poste value.
                        If Myctrl2.Name.StartsWith("Poste") And Not Myctrl2.Name.StartsWith("PosteT") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).Poste
                        End If
                        If Myctrl2.Name.StartsWith("NoRue") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).NoRue
                        End If
                        If Myctrl2.Name.StartsWith("Ville") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).Ville
                        End If
                        If Myctrl2.Name.StartsWith("Province") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).Province
                        End If
                        If Myctrl2.Name.StartsWith("Pays") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).Pays
                        End If
                        If Myctrl2.Name.StartsWith("CodePostal") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).CodePostal
                        End If
                        ' This exclusion compares the whole name rather than a prefix: only a
                        ' control named exactly TelTravail2 is skipped here and filled by its own
                        ' If below.
                        If Myctrl2.Name.StartsWith("TelTravail") And Not Myctrl2.Name = "TelTravail2" Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).TelTravail
                        End If
                        If Myctrl2.Name.StartsWith("TelMaison") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).TelMaison
                        End If
                        If Myctrl2.Name.StartsWith("Cell") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).Cell
                        End If
                        If Myctrl2.Name.StartsWith("Fax") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).Fax
                        End If
                        If Myctrl2.Name.StartsWith("Courriel") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).Courriel
                        End If
                        If Myctrl2.Name.StartsWith("Notes") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).Notes
                        End If
                        If Myctrl2.Name.StartsWith("www") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).www
                        End If
                        If Myctrl2.Name.StartsWith("TelTravail2") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).TelTravail2
                        End If
                        ' Names starting with "PosteTravail" were already kept out of the Poste
                        ' branch. Here only the exact name PosteTravail2 is excluded, and that
                        ' control is filled by the next If.
                        If Myctrl2.Name.StartsWith("PosteTravail") And Not Myctrl2.Name = "PosteTravail2" Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).PosteTravail
                        End If
                        If Myctrl2.Name.StartsWith("PosteTravail2") Then
                            CType(Myctrl2, Infragistics.Win.UltraWinEditors.UltraTextEditor).Text = _
                                myCardOggetRef.Item(newTab.Index).PosteTravail2
                        End If
                    Next
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected card of the group whose button was clicked. With several tabs, the
    ''' selected tab and the card at the same index are removed. With one tab, the group is rebuilt
    ''' as a single empty card under a tab titled "Nouveau".
    ''' </summary>
    Private Sub Supprimer_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim indexTab As Integer
        Dim myCardOggetRef As ArrayList
        ' The button's name selects the card list, just as the tab control's name does in
        ' Tabs_SelectedTabChanging.
        Dim mysender As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
        'Determine le tab à supprimer:
        Select Case mysender.Name
            Case "SupprimerClient"
                myCardOggetRef = cardsClient
            Case "SupprimerAss"
                myCardOggetRef = cardsAss
            Case "SupprimerExp"
                myCardOggetRef = cardsExp
            Case "SupprimerPro"
                myCardOggetRef = cardsPro
            Case "SupprimerFour"
                myCardOggetRef = cardsFour
            Case "SupprimerST"
                myCardOggetRef = cardsST
            Case Else
        End Select

        ' Every tab control among the button's siblings is processed against the same card list,
        ' so the button must share a parent with its group's tab control.
        For Each Myctrl As Control In mysender.Parent.Controls 'trouver le bon tabcontrol au lieu de choisi un tab control
            If Myctrl.GetType Is GetType(Infragistics.Win.UltraWinTabControl.UltraTabControl) Then
                ' With several tabs and none selected, neither branch runs and nothing is deleted.
                ' A tab control with no tabs is also left alone.
                If CType(Myctrl, Infragistics.Win.UltraWinTabControl.UltraTabControl).Tabs.Count > 1 And CType(Myctrl, Infragistics.Win.UltraWinTabControl.UltraTabControl).SelectedTab IsNot Nothing Then

                    indexTab = CType(Myctrl, Infragistics.Win.UltraWinTabControl.UltraTabControl).SelectedTab.Index
                    If indexTab = 0 Then ' si c'est le premier tab à supprimer, il faut selectioner le suivant
                        ' Selecting tab 1 before removing tab 0 means a tab is still selected once
                        ' tab 0 is gone.
                        CType(Myctrl, Infragistics.Win.UltraWinTabControl.UltraTabControl).Tabs(1).Selected = True
                    End If
                    'Supprime le tab et la card
                    CType(Myctrl, Infragistics.Win.UltraWinTabControl.UltraTabControl).Tabs.RemoveAt(indexTab)
                    myCardOggetRef.RemoveAt(indexTab)

                ElseIf CType(Myctrl, Infragistics.Win.UltraWinTabControl.UltraTabControl).Tabs.Count = 1 Then
                    'Supprime seulement les infos sans avoir touché au tab:
                    CType(Myctrl, Infragistics.Win.UltraWinTabControl.UltraTabControl).Tabs(0).Text = "Nouveau" 'Remet a nouveaux
                    ' The lone tab and its card are replaced with new ones rather than having
                    ' their fields blanked, so a fresh cardStruct is what the editors show next.
                    CType(Myctrl, Infragistics.Win.UltraWinTabControl.UltraTabControl).Tabs.Clear() 'supprime tout les tabs.
                    myCardOggetRef.Clear()                 'enlève tout les cards
                    ' The card is added before the tab is recreated, so when the new tab exists,
                    ' card 0 is already there to pair with it.
                    myCardOggetRef.Add(New cardStruct) 'recrée la card vide.
                    CType(Myctrl, Infragistics.Win.UltraWinTabControl.UltraTabControl).Tabs.Add.Text = "Nouveau" 'recrée le tab
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Each group box and the form itself recompute the scroll range on any size change, because
    ''' every group's height feeds Panel1's height.
    ''' </summary>
    Private Sub InfosGenGroup_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfosGenGroup.SizeChanged
        redimensionne()
    End Sub
    Private Sub GroupAss_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupAss.SizeChanged
        redimensionne()
    End Sub
    Private Sub GroupClient_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupClient.SizeChanged
        redimensionne()
    End Sub
    Private Sub GroupExp_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupExp.SizeChanged
        redimensionne()
    End Sub
    Private Sub GroupFour_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFour.SizeChanged
        redimensionne()
    End Sub
    Private Sub GroupPro_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupPro.SizeChanged
        redimensionne()
    End Sub
    Private Sub GroupST_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupST.SizeChanged
        redimensionne()
    End Sub
    Private Sub frmInfosProjet_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        redimensionne()
    End Sub


    ''' <summary>
    ''' Panel1 is sized to hold all seven groups stacked, plus 100 pixels of margin. The scroll
    ''' range is the part of Panel1 that is taller than the form.
    ''' </summary>
    Public Sub redimensionne() 'ajoute les scrollbar si nécéssaire.
        Dim combinedheight As Integer = InfosGenGroup.Size.Height + GroupAss.Size.Height + GroupClient.Size.Height + _
            GroupExp.Size.Height + GroupPro.Size.Height + GroupFour.Size.Height + GroupST.Size.Height + 100

        Panel1.Size = New Size(Panel1.Size.Width, combinedheight) 'modif la taille total du panel pour avoir la dimension du scrollbar
        ' Example: groups totalling 900 give a 1000-pixel panel. With a 700-pixel form, the
        ' overflow of 300 is over the 20-pixel threshold, so scrolling turns on. With a 990-pixel
        ' form, the overflow of 10 leaves the panel pinned at the top.
        If (Panel1.Size.Height - Me.Size.Height) > 20 Then
            UltraScrollBar1.Enabled = True
            UltraScrollBar1.Maximum = Panel1.Size.Height - Me.Size.Height
            ' Maximum ends at the overflow plus one LargeChange. The Value clamp just below still
            ' uses the bare overflow.
            UltraScrollBar1.Maximum += UltraScrollBar1.LargeChange
            ' After the groups shrink, an old Value can exceed the new overflow. Clamping it keeps
            ' the panel's bottom from rising above the form's bottom. Example: Value 350 with an
            ' overflow of 300 becomes 300.
            If UltraScrollBar1.Value > Panel1.Size.Height - Me.Size.Height Then
                UltraScrollBar1.Value = Panel1.Size.Height - Me.Size.Height
            End If
            ' The panel's top goes to minus the value, so a value of 300 shifts the content 300
            ' pixels up. X is kept here but reset to 0 in the branch below.
            Panel1.Location = New Point(Panel1.Location.X, 0 - UltraScrollBar1.Value)
        Else
            Panel1.Location = New Point(0, 0)
            ' Value is reset along with the panel position, so the bar and the panel agree that
            ' the content is at the top.
            UltraScrollBar1.Value = UltraScrollBar1.Minimum
            UltraScrollBar1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Places the panel from e.NewValue, the value the bar is moving to, using the same minus-value
    ''' rule as redimensionne.
    ''' </summary>
    Private Sub UltraScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles UltraScrollBar1.Scroll
        'Scroling vertical
        Panel1.Location = New Point(Panel1.Location.X, 0 - e.NewValue)
    End Sub

    ''' <summary>
    ''' A positive Delta (wheel turned away from the user) moves up by one LargeChange. Any other
    ''' Delta, including zero, moves down. Each wheel event counts as one step, whatever its size.
    ''' When redimensionne has disabled the bar, the wheel does nothing.
    ''' </summary>
    Private Sub frmInfosProjet_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
        'Scrolling vertical avec la roulette
        If UltraScrollBar1.Enabled Then
            If e.Delta > 0 Then
                UltraScrollBar1.PerformAction(Infragistics.Win.UltraWinScrollBar.ScrollBarAction.LargeDecrement)
            Else
                UltraScrollBar1.PerformAction(Infragistics.Win.UltraWinScrollBar.ScrollBarAction.LargeIncrement)
            End If
        End If
    End Sub

End Class
