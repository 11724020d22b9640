Imports BDSeule

''' <summary>
''' B3: a contact added, edited and deleted through the toolbar (ContactAdd, the confirmation) in a sub-category.
''' </summary>
Public Class B03_Contacts

    <Fact>
    Public Sub B03_un_contact_est_ajoute_modifie_puis_supprime()
        Dim fen As Contacts = Carnet.Ouvrir()
        Try
            Dim cle As String = Carnet.AjouterSousCategorie(fen, "Fournisseurs", "Électriciens")
            Carnet.Cliquer(fen, "AddContact", Sub(f)
                                                  Dim c As ContactAdd = CType(f, ContactAdd)
                                                  c.NomFiche.Text = "Électro Laval"
                                                  c.NomCompagnie.Text = "Électro Laval inc."
                                                  c.Ville.Text = "Laval"
                                                  c.Accept.PerformClick()
                                              End Sub)
            Assert.StartsWith("Ajout d'un contact dans Fournisseurs : Électriciens", Ui.Vus(0))
            Assert.Equal({"Électro Laval|Électro Laval inc.|Laval|" & cle.Replace(".", "|")}, Carnet.Lire("SELECT NomFiche || '|' || NomCompagnie || '|' || Ville || '|' || NoCategorie || '|' || NoSousCategorie FROM Contacts"))
            Assert.Equal("Électro Laval", fen.TableauPersonnes.Selected.Rows(0).Cells("NomFiche").Value)

            Carnet.Cliquer(fen, "EditContact", Sub(f)
                                                   Dim c As ContactAdd = CType(f, ContactAdd)
                                                   c.Ville.Text = "Terrebonne"
                                                   c.Accept.PerformClick()
                                               End Sub)
            Assert.StartsWith("Modification d'un contact dans Fournisseurs : Électriciens", Ui.Vus(1))
            Assert.Equal({"Terrebonne"}, Carnet.Lire("SELECT Ville FROM Contacts"))
            Assert.Equal("Terrebonne", fen.TableauPersonnes.Selected.Rows(0).Cells("Ville").Value)

            Carnet.Cliquer(fen, "RemoveContact", Sub(f) CType(f, CustomDialog).Accept.PerformClick())
            Assert.Contains("Supprimer le contact: Électro Laval ?", Ui.Vus(2))
            Assert.Empty(Carnet.Lire("SELECT NomFiche FROM Contacts"))
            Assert.Equal(0, fen.TableauPersonnes.Rows.Count)
            ' No other window came up on the way (no offer to import the contact just saved).
            Assert.Equal(3, Ui.Vus.Count)
        Finally
            Carnet.Quitter(fen)
        End Try
    End Sub
End Class
