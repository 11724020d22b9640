Imports BDSeule

''' <summary>
''' B2: browsing the address book: Travail / Personnel, the category tree, the contacts list and the contact's card
''' made from db\contact.rtf.
''' </summary>
Public Class B02_Navigation

    <Fact>
    Public Sub B02_la_fiche_du_contact_choisi_s_affiche_et_chaque_type_a_son_arbre()
        Dim fen As Contacts = Carnet.Ouvrir()
        Try
            Dim cle As String = Carnet.AjouterSousCategorie(fen, "Fournisseurs", "Électriciens")
            Carnet.AjouterContact(fen, Sub(c)
                                           c.NomFiche.Text = "Électro Laval"
                                           c.NomCompagnie.Text = "Électro Laval inc."
                                           c.PrenomPersonne.Text = "Luc"
                                           c.NomPersonne.Text = "Gagnon"
                                           c.NoRue.Text = "12, rue Principale"
                                           c.Ville.Text = "Laval"
                                           c.CodePostal.Text = "H7N 1A1"
                                           c.TelTravail.Text = "450-555-1234"
                                           c.PosteTravail.Text = "12"
                                           c.Courriel.Text = "luc@electrolaval.ca"
                                           c.www.Text = "www.electrolaval.ca"
                                           c.Notes.Text = "Urgences le soir"
                                       End Sub)
            Dim fiche As String = fen.Colonne1.Text
            Assert.Equal({"Électro Laval", "Compagnie: Électro Laval inc.", "Contact: Luc Gagnon", "", "12, rue Principale" & vbTab & "Tel. travail: 450-555-1234 ext. 12", "Laval (Québec)" & vbTab & "Courriel: luc@electrolaval.ca", "H7N 1A1" & vbTab & " ", "www.electrolaval.ca" & vbTab & " "}, fiche.Split(CChar(vbLf)).Take(8))
            Assert.Contains("Notes" & vbLf & " Urgences le soir", fiche)
            Assert.DoesNotContain("<", fiche)
            Assert.True(fen.ImprimerBouton.Visible)
            ' A click on the card's web link opens it in the system's browser, as a web page where it has no scheme.
            Dim clicLien = Function(lien As String) Navigateur.LienOuvert(Sub() Ui.Executer(Sub() GetType(RichTextBox).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(fen.Colonne1, {New LinkClickedEventArgs(lien)})))
            Assert.Equal("http://www.electrolaval.ca", clicLien("www.electrolaval.ca"))
            Assert.Equal("mailto:luc@electrolaval.ca", clicLien("mailto:luc@electrolaval.ca"))

            ' The category itself holds no contacts; Personnel has its own (empty) tree.
            Carnet.Choisir(fen, cle.Split("."c)(0))
            Assert.Equal(0, fen.TableauPersonnes.Rows.Count)
            Carnet.ChoisirType(fen, "Personnel")
            Assert.Equal(0, fen.Arbre.Nodes.Count)
            Carnet.ChoisirType(fen, "Travail")
            Carnet.Choisir(fen, cle)
            Assert.Equal("Électro Laval", fen.TableauPersonnes.Rows(0).Cells("NomFiche").Value)

            ' With a second contact chosen, a mouse click on the first one's row shows its card.
            Carnet.AjouterContact(fen, Sub(c) c.NomFiche.Text = "Plomberie Nord")
            Assert.StartsWith("Plomberie Nord", fen.Colonne1.Text)
            Ui.Executer(Sub()
                            Dim grille As DataGridView = fen.TableauPersonnes
                            Dim ligne As Integer = fen.TableauPersonnes.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).ToList().FindIndex(Function(r) CStr(r.Cells("NomFiche").Value) = "Électro Laval")
                            Dim zone As Rectangle = grille.GetCellDisplayRectangle(grille.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index, ligne, False)
                            Dim clic As New MouseEventArgs(MouseButtons.Left, 1, zone.X + zone.Width \ 2, zone.Y + zone.Height \ 2, 0)
                            For Each methode In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
                                GetType(Control).GetMethod(methode, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grille, {clic})
                            Next
                        End Sub)
            Assert.Equal("Électro Laval", fen.TableauPersonnes.Selected.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Single().Cells("NomFiche").Value)
            Assert.StartsWith("Électro Laval", fen.Colonne1.Text)
        Finally
            Carnet.Quitter(fen)
        End Try
    End Sub

    <Fact>
    Public Sub la_fiche_retire_les_lignes_vides_et_garde_la_province_hors_Quebec()
        Dim fen As Contacts = Carnet.Ouvrir()
        Try
            Carnet.AjouterSousCategorie(fen, "Fournisseurs", "Électriciens")
            Carnet.AjouterContact(fen, Sub(c)
                                           c.NomFiche.Text = "Électro Ottawa"
                                           c.Ville.Text = "Ottawa"
                                           c.Province.Text = "Ontario"
                                           c.Cell.Text = "613-555-0000"
                                       End Sub)
            ' No company, contact person, address or web site: their lines are blanked, the city line and the cell
            ' phone move up to the first slots, and the default "www." is not shown.
            Assert.Equal({"Électro Ottawa", " ", " ", "", "Ottawa (Ontario)" & vbTab & "Cellulaire: 613-555-0000", " " & vbTab & " "}, fen.Colonne1.Text.Split(CChar(vbLf)).Take(6))
            Assert.DoesNotContain("www.", fen.Colonne1.Text)
        Finally
            Carnet.Quitter(fen)
        End Try
    End Sub
End Class
