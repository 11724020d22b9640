Imports BDSeule

''' <summary>
''' B3: a contact added, edited and deleted through the toolbar (ContactAdd, the confirmation) in a sub-category.
''' </summary>
Public Class B03_Contacts

    ''' <summary>
    ''' The three steps share one contact: the edit and the delete both act on the row that the add
    ''' left selected, so the order matters.
    ''' </summary>
    <Fact>
    Public Sub B03_un_contact_est_ajoute_modifie_puis_supprime()
        Dim fen As Contacts = Carnet.Ouvrir()
        Try
            Dim cle As String = Carnet.AjouterSousCategorie(fen, "Fournisseurs", "Électriciens")
            ' The answer gets the ContactAdd window that the button opens, fills it and saves it
            ' with Accept.
            Carnet.Cliquer(fen, "AddContact", Sub(f)
                                                  Dim c As ContactAdd = CType(f, ContactAdd)
                                                  c.NomFiche.Text = "Électro Laval"
                                                  c.NomCompagnie.Text = "Électro Laval inc."
                                                  c.Ville.Text = "Laval"
                                                  c.Accept.PerformClick()
                                              End Sub)
            ' Ui.Vus(0) is the first window seen, the add form; its caption names both the
            ' category and the sub-category.
            Assert.StartsWith("Ajout d'un contact dans Fournisseurs : Électriciens", Ui.Vus(0))
            ' The SQL || operator joins the columns into one string per row, so exactly one saved
            ' contact is expected.
            Assert.Equal({"Électro Laval|Électro Laval inc.|Laval|" & cle.Replace(".", "|")}, Carnet.Lire("SELECT NomFiche || '|' || NomCompagnie || '|' || Ville || '|' || NoCategorie || '|' || NoSousCategorie FROM Contacts"))
            Assert.Equal("Électro Laval", fen.TableauPersonnes.Selected.Rows(0).Cells("NomFiche").Value)

            ' EditContact edits the selected row, which is the contact added above.
            Carnet.Cliquer(fen, "EditContact", Sub(f)
                                                   Dim c As ContactAdd = CType(f, ContactAdd)
                                                   c.Ville.Text = "Terrebonne"
                                                   c.Accept.PerformClick()
                                               End Sub)
            Assert.StartsWith("Modification d'un contact dans Fournisseurs : Électriciens", Ui.Vus(1))
            Assert.Equal({"Terrebonne"}, Carnet.Lire("SELECT Ville FROM Contacts"))
            ' The grid row shows the new city without the contact being chosen again.
            Assert.Equal("Terrebonne", fen.TableauPersonnes.Selected.Rows(0).Cells("Ville").Value)

            ' RemoveContact opens a CustomDialog to confirm, and Accept answers yes.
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

    ''' <summary>
    ''' Each answer handles the next window in turn: the form, the empty-name error, the shared-name
    ''' warning, and one more CustomDialog.
    ''' </summary>
    <Fact>
    Public Sub ContactAdd_refuse_un_nom_vide_et_n_enregistre_pas_un_nom_partage_sans_accord()
        Dim fen As Contacts = Carnet.Ouvrir()
        Try
            Carnet.AjouterSousCategorie(fen, "Fournisseurs", "Électriciens")
            Carnet.AjouterContact(fen, Sub(c)
                                           c.NomFiche.Text = "Électro Laval"
                                           c.Ville.Text = "Laval"
                                       End Sub)
            ' The list is cleared so that index 0 is this test's form, 1 the error and 2 the
            ' warning.
            Ui.Vus.Clear()
            Dim resteOuvert As Boolean
            Carnet.Cliquer(fen, "AddContact", Sub(f)
                                                  Dim c As ContactAdd = CType(f, ContactAdd)
                                                  ' An empty name is refused with an error, and the
                                                  ' form stays open for the next try.
                                                  c.Accept.PerformClick()
                                                  ' The same name in other (ASCII) case is shared, LIKE ignoring it; No keeps the form.
                                                  c.NomFiche.Text = "Électro LAVAL"
                                                  c.Ville.Text = "Terrebonne"
                                                  c.Accept.PerformClick()
                                                  ' Read before Cancel, which closes the form; it
                                                  ' shows that answering No to the warning kept the
                                                  ' form open.
                                                  resteOuvert = c.Visible
                                                  c.Cancel.PerformClick()
                                              End Sub,
                           Sub(f) f.DialogResult = DialogResult.OK,
                           Sub(f) CType(f, CustomDialog).Cancel.PerformClick(),
                           Sub(f) CType(f, CustomDialog).Cancel.PerformClick())
            Assert.Equal("Erreur: Le nom affiché ne peut pas être vide", Ui.Vus(1))
            Assert.StartsWith("Avertissement:", Ui.Vus(2))
            Assert.Contains("Le nom affiché est partagé par d'autres contacts", Ui.Vus(2))
            Assert.True(resteOuvert)
            ' Only the first contact remains, with its city unchanged, so the shared name was
            ' never saved.
            Assert.Equal({"Électro Laval|Laval"}, Carnet.Lire("SELECT NomFiche || '|' || Ville FROM Contacts"))
        Finally
            Carnet.Quitter(fen)
        End Try
    End Sub

    <Fact>
    Public Sub sans_sous_categorie_ni_contact_choisis_rien_n_est_ajoute_ni_supprime()
        Dim fen As Contacts = Carnet.Ouvrir()
        Try
            Dim cle As String = Carnet.AjouterSousCategorie(fen, "Fournisseurs", "Électriciens")
            Carnet.AjouterContact(fen, Sub(c) c.NomFiche.Text = "Électro Laval")
            ' Delete on the list asks first; No keeps the contact.
            Ui.Vus.Clear()
            ' The grid's protected OnKeyDown is called by reflection to simulate the Delete key;
            ' the answer refuses the confirmation.
            Ui.Executer(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(fen.TableauPersonnes, {New KeyEventArgs(Keys.Delete)}),
                        Sub(f) CType(f, CustomDialog).Cancel.PerformClick())
            Assert.Contains("Supprimer le contact: Électro Laval ?", Ui.Vus(0))
            Assert.Equal({"Électro Laval"}, Carnet.Lire("SELECT NomFiche FROM Contacts"))

            ' Choosing only the category leaves no sub-category and no contact selected, which
            ' sets up both errors below.
            Carnet.Choisir(fen, cle.Split("."c)(0))
            Carnet.Cliquer(fen, "AddContact")
            Carnet.Cliquer(fen, "RemoveContact")
            ' Skip(1) leaves out the delete confirmation recorded at index 0.
            Assert.Equal({"Erreur: Choisir d'abord la sous-catégorie où insérer le contact", "Erreur: Choisir d'abord le contact à supprimer"}, Ui.Vus.Skip(1))
            Assert.Equal({"Électro Laval"}, Carnet.Lire("SELECT NomFiche FROM Contacts"))
        Finally
            Carnet.Quitter(fen)
        End Try
    End Sub
End Class
