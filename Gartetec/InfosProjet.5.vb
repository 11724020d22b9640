' Pressing Enter in one of six name editors looks up a contact in the SQLite Contacts table by
' that name and, when a row is found, fills that section's editors from it. The KeyDown handler
' picks the section from the sender's name and passes that section's editors and tab control to
' rechercheContact. rechercheContact works through the form's shared SQLConn, SQLComm and SQLRead,
' opening and closing the connection on each call. It then renames the selected tab and calls
' refreshGroups.
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTree
Imports System.Data.SQLite
Imports Utils



Partial Public Class InfosProjet
    Inherits Form

    ''' <summary>
    ''' Only the Return key does anything here. The sender is typed as Object, so Parent and Name
    ''' are reached through late binding.
    ''' </summary>
    Private Sub NomFiche_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Return Then
            If Not sender Is Nothing Then
                If Not sender.Parent Is Nothing Then
                    ' Focus moves to the container, which takes it out of the editor before the
                    ' lookup can rewrite the editor's text.
                    sender.Parent.Focus()
                End If
                ' This test compares exact types, so a subclass of UltraTextEditor is ignored. A
                ' name that is not listed below also does nothing.
                If sender.GetType Is GetType(UltraTextEditor) Then
                    Dim sendertextbox As UltraTextEditor = sender
                    Select Case sendertextbox.Name
                        Case "NomFicheClient"
                            ' Each case passes True for prefix matching, then one section's
                            ' controls in the parameter order rechercheContact expects. A new
                            ' section needs its own case that follows the same suffix pattern.
                            rechercheContact(True, NomFicheClient, NomCompagnieClient, PrenomPersonneClient, NomPersonneClient, PosteClient, NoRueClient, VilleClient, ProvinceClient, PaysClient, CodePostalClient, TelTravailClient, TelMaisonClient, CellClient, FaxClient, CourrielClient, NotesClient, wwwClient, TelTravail2Client, PosteTravailClient, PosteTravail2Client, TabsClient)
                        Case "NomFicheAss"
                            rechercheContact(True, NomFicheAss, NomCompagnieAss, PrenomPersonneAss, NomPersonneAss, PosteAss, NoRueAss, VilleAss, ProvinceAss, PaysAss, CodePostalAss, TelTravailAss, TelMaisonAss, CellAss, FaxAss, CourrielAss, NotesAss, wwwAss, TelTravail2Ass, PosteTravailAss, PosteTravail2Ass, TabsAss)
                        Case "NomFicheExp"
                            rechercheContact(True, NomFicheExp, NomCompagnieExp, PrenomPersonneExp, NomPersonneExp, PosteExp, NoRueExp, VilleExp, ProvinceExp, PaysExp, CodePostalExp, TelTravailExp, TelMaisonExp, CellExp, FaxExp, CourrielExp, NotesExp, wwwExp, TelTravail2Exp, PosteTravailExp, PosteTravail2Exp, TabsExp)
                        Case "NomFicheFour"
                            rechercheContact(True, NomFicheFour, NomCompagnieFour, PrenomPersonneFour, NomPersonneFour, PosteFour, NoRueFour, VilleFour, ProvinceFour, PaysFour, CodePostalFour, TelTravailFour, TelMaisonFour, CellFour, FaxFour, CourrielFour, NotesFour, wwwFour, TelTravail2Four, PosteTravailFour, PosteTravail2Four, TabsFour)
                        Case "NomFicheST"
                            rechercheContact(True, NomFicheST, NomCompagnieST, PrenomPersonneST, NomPersonneST, PosteST, NoRueST, VilleST, ProvinceST, PaysST, CodePostalST, TelTravailST, TelMaisonST, CellST, FaxST, CourrielST, NotesST, wwwST, TelTravail2ST, PosteTravailST, PosteTravail2ST, TabsST)
                        Case "NomFichePro"
                            rechercheContact(True, NomFichePro, NomCompagniePro, PrenomPersonnePro, NomPersonnePro, PostePro, NoRuePro, VillePro, ProvincePro, PaysPro, CodePostalPro, TelTravailPro, TelMaisonPro, CellPro, FaxPro, CourrielPro, NotesPro, wwwPro, TelTravail2Pro, PosteTravailPro, PosteTravail2Pro, TabsPro)
                    End Select
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the passed editors from the first Contacts row whose NomFiche matches the typed text,
    ''' then sets the selected tab caption and refreshes the groups. The editors are reached through
    ''' their Text property, so each passed control is updated in place on the form.
    ''' </summary>
    Public Sub rechercheContact(ByVal looseMatch As Boolean, ByRef nomFiche As UltraTextEditor, ByRef NomCompagnie As UltraTextEditor, ByRef PrenomPersonne As UltraTextEditor, ByRef NomPersonne As UltraTextEditor, ByRef Poste As UltraTextEditor, ByRef NoRue As UltraTextEditor, ByRef Ville As UltraTextEditor, ByRef Province As UltraTextEditor, ByRef Pays As UltraTextEditor, ByRef CodePostal As UltraTextEditor, ByRef TelTravail As UltraTextEditor, ByRef telmaison As UltraTextEditor, ByRef Cell As UltraTextEditor, ByRef Fax As UltraTextEditor, ByRef Courriel As UltraTextEditor, ByRef Notes As UltraTextEditor, ByRef www As UltraTextEditor, ByRef TelTravail2 As UltraTextEditor, ByRef PosteTravail As UltraTextEditor, ByRef PosteTravail2 As UltraTextEditor, ByRef tabs As UltraTabControl) 'Ajouté pour rechercher dans la fiche d
        ' The method does nothing when the text equals the Tag: no query, no tab rename and no
        ' refreshGroups.
        If nomFiche.Tag <> nomFiche.Text Then
            SQLConn.Open()
            Try
            SQLComm = SQLConn.CreateCommand
            Dim nomFicheParam = SQLComm.CreateParameter()
            nomFicheParam.ParameterName = "@nomFiche"
            ' The inner join returns only contacts whose NoSousCategorie exists in SousCategories.
            SQLComm.CommandText = "SELECT * FROM Contacts c INNER JOIN SousCategories s ON c.NoSousCategorie = s.NoSousCategorie WHERE NomFiche LIKE @nomFiche"
            ' Percent signs are removed so the user cannot add wildcards. With a loose match,
            ' "Gar%tec" becomes "Gartec%", which matches any NomFiche that starts with Gartec.
            ' SQLite LIKE ignores ASCII case by default.
            If looseMatch = True Then
                nomFicheParam.Value = nomFiche.Text.Replace("%", "") & "%"
            Else
                nomFicheParam.Value = nomFiche.Text.Replace("%", "")
            End If
            SQLComm.Parameters.Add(nomFicheParam)
            SQLRead = SQLComm.ExecuteReader
            ' Only the first row is used. The query has no ORDER BY, so when several names share
            ' the prefix, which contact comes first is not defined here.
            If SQLRead.Read = True Then 'si on trouve un endroit dans la BD combinant les deux noms 
                Dim dialog As New CustomDialog
                dialog.boutonAnnuler.Visible = False
                dialog.Xpic.Visible = False
                dialog.Text = "Importer les informations existantes?"
                dialog.Message.Text = "Il y a déjà un contact avec le même nom affiché, désirez-vous importer les informations de ce contact?"
                dialog.DialogResult = DialogResult.Yes
                ' Every editor is overwritten from the column with the same name. This includes
                ' nomFiche, which replaces the typed prefix with the stored full name.
                If dialog.DialogResult = DialogResult.Yes Then 'Ajouté pour rechercher dans la fiche d

                    nomFiche.Text = SQLRead.Item("NomFiche")
                    NomCompagnie.Text = SQLRead.Item("NomCompagnie")
                    PrenomPersonne.Text = SQLRead.Item("PrenomPersonne")
                    NomPersonne.Text = SQLRead.Item("NomPersonne")
                    Poste.Text = SQLRead.Item("Poste")
                    NoRue.Text = SQLRead.Item("NoRue")
                    Ville.Text = SQLRead.Item("Ville")
                    Province.Text = SQLRead.Item("Province")
                    Pays.Text = SQLRead.Item("Pays")
                    CodePostal.Text = SQLRead.Item("CodePostal")
                    TelTravail.Text = SQLRead.Item("TelTravail")
                    telmaison.Text = SQLRead.Item("TelMaison")
                    Cell.Text = SQLRead.Item("Cell")
                    Fax.Text = SQLRead.Item("Fax")
                    Courriel.Text = SQLRead.Item("Courriel")
                    Notes.Text = SQLRead.Item("Notes")
                    www.Text = SQLRead.Item("www")
                    TelTravail2.Text = SQLRead.Item("TelTravail2")
                    PosteTravail.Text = SQLRead.Item("PosteTravail")
                    PosteTravail2.Text = SQLRead.Item("PosteTravail2")
                End If


            End If
            Finally
            ' The Finally block closes the reader and the connection whether or not a row was read
            ' or an exception occurred. This lets the next call open the shared connection again.
            If SQLRead IsNot Nothing Then
                SQLRead.Close()
                SQLRead.Dispose()
            End If
            SQLConn.Close()
            End Try

            ' In the supplier, subcontractor and professional sections, a non-empty type field
            ' names the tab. For example, TypeFour "Électricien" gives the caption "Électricien".
            ' Otherwise the tab takes the contact name, which may now be the stored one. Nothing
            ' is renamed when no tab is selected.
            If tabs.Name = "TabsFour" And TypeFour.Text <> "" And tabs.SelectedTab IsNot Nothing Then
                tabs.SelectedTab.Text = TypeFour.Text
            ElseIf tabs.Name = "TabsST" And TypeST.Text <> "" And tabs.SelectedTab IsNot Nothing Then
                tabs.SelectedTab.Text = TypeST.Text
            ElseIf tabs.Name = "TabsPro" And TypePro.Text <> "" And tabs.SelectedTab IsNot Nothing Then
                tabs.SelectedTab.Text = TypePro.Text
            ElseIf tabs.SelectedTab IsNot Nothing Then
                tabs.SelectedTab.Text = nomFiche.Text
            End If
            ' This runs after every lookup that passed the Tag check, whether or not a contact was
            ' found.
            refreshGroups()
        End If
    End Sub

End Class
