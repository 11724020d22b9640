Imports BDSeule

''' <summary>
''' B4: categories and sub-categories made, renamed in the tree and deleted through Outils > Modifier la structure.
''' </summary>
Public Class B04_Categories

    <Fact>
    Public Sub B04_une_categorie_et_sa_sous_categorie_sont_ajoutees_renommees_et_supprimees()
        Dim fen As Contacts = Carnet.Ouvrir()
        Try
            Dim cle As String = Carnet.AjouterSousCategorie(fen, "Fournisseurs", "Électriciens")
            Assert.Equal({"Fournisseurs|Travail"}, Carnet.Lire("SELECT NomCategorie || '|' || Type FROM Categories"))
            Assert.Equal({"Électriciens"}, Carnet.Lire("SELECT NomSousCategorie FROM SousCategories WHERE NoCategorie = " & cle.Split("."c)(0)))
            Assert.Equal("Fournisseurs", fen.Arbre.GetNodeByKey(cle).Parent.Text)

            ' The tree's label edit renames the sub-category.
            Carnet.Renommer(fen, cle, "Plombiers")
            Assert.Equal({"Plombiers"}, Carnet.Lire("SELECT NomSousCategorie FROM SousCategories"))

            ' Deleting the category (after the confirmation) takes it out of the tree and of contacts.bdc.
            Dim m As ModifierCateg = Carnet.Structure(fen)
            Ui.Executer(Sub()
                            fen.Arbre.ActiveNode = fen.Arbre.GetNodeByKey(cle.Split("."c)(0))
                            m.SupprimerBouton.PerformClick()
                        End Sub, Sub(f) CType(f, CustomDialog).Accept.PerformClick())
            Assert.StartsWith("Confirmer la suppression ?", Ui.Vus(0))
            Assert.Contains("Désirez-vous vraiment supprimer 'Fournisseurs'? Des adresses seront peut-être perdues.", Ui.Vus(0))
            Assert.Empty(Carnet.Lire("SELECT NomCategorie FROM Categories"))
            Assert.Equal(0, fen.Arbre.Nodes.Count)
        Finally
            Carnet.Quitter(fen)
        End Try
    End Sub

    <Fact>
    Public Sub un_nom_vide_est_refuse_et_les_noms_a_apostrophe_vont_au_type_choisi()
        Dim fen As Contacts = Carnet.Ouvrir()
        Try
            Carnet.ChoisirType(fen, "Personnel")
            Dim m As ModifierCateg = Carnet.Structure(fen)
            Ui.Executer(Sub() m.AjouterBouton.PerformClick())
            Assert.Equal({"Erreur: Vous devez entrer un nom avant d'ajouter"}, Ui.Vus)
            Assert.Empty(Carnet.Lire("SELECT NomCategorie FROM Categories"))

            Dim cle As String = Carnet.AjouterSousCategorie(fen, "L'été", "Chalet d'Anne")
            Carnet.Renommer(fen, cle.Split("."c)(0), "L'hiver")
            Assert.Equal({"L'hiver|Personnel"}, Carnet.Lire("SELECT NomCategorie || '|' || Type FROM Categories"))
            Assert.Equal({"Chalet d'Anne"}, Carnet.Lire("SELECT NomSousCategorie FROM SousCategories"))
            Carnet.ChoisirType(fen, "Travail")
            Assert.Equal(0, fen.Arbre.Nodes.Count)
        Finally
            Carnet.Quitter(fen)
        End Try
    End Sub

    ''' <summary>
    ''' With no category chosen, the user switches the structure window to sub-category mode, types a name and clicks
    ''' Ajouter: an error says to choose a category, and no sub-category is written.
    ''' </summary>
    <Fact>
    Public Sub B04_une_sous_categorie_sans_categorie_choisie_est_refusee()
        Dim fen As Contacts = Carnet.Ouvrir()
        Try
            Dim m As ModifierCateg = Carnet.Structure(fen)
            Ui.Executer(Sub()
                            m.OptionCategSCateg.CheckedIndex = 1
                            m.NomAjoutText.Text = "Plombiers"
                            m.AjouterBouton.PerformClick()
                        End Sub)
            Assert.Equal({"Erreur: Vous devez choisir une catégorie avant d'ajouter"}, Ui.Vus)
            Assert.Empty(Carnet.Lire("SELECT NomSousCategorie FROM SousCategories"))
        Finally
            Carnet.Quitter(fen)
        End Try
    End Sub

    <Fact>
    Public Sub une_sous_categorie_supprimee_ne_rend_pas_ses_contacts_a_la_suivante()
        Dim fen As Contacts = Carnet.Ouvrir()
        Try
            Dim cle As String = Carnet.AjouterSousCategorie(fen, "Fournisseurs", "Électriciens")
            Carnet.AjouterContact(fen, Sub(c) c.NomFiche.Text = "Électro Laval")
            Dim m As ModifierCateg = Carnet.Structure(fen)
            Ui.Executer(Sub()
                            fen.Arbre.ActiveNode = fen.Arbre.GetNodeByKey(cle)
                            m.SupprimerBouton.PerformClick()
                        End Sub, Sub(f) CType(f, CustomDialog).Accept.PerformClick())
            ' The next sub-category of the category takes a number of its own: the contact left below the deleted one stays out.
            Ui.Executer(Sub()
                            m.NomAjoutText.Text = "Plombiers"
                            m.AjouterBouton.PerformClick()
                        End Sub)
            Carnet.Choisir(fen, fen.Arbre.ActiveNode.Key)
            Assert.Equal("Plombiers", fen.Arbre.ActiveNode.Text)
            Assert.Equal(0, fen.TableauPersonnes.Rows.Count)
        Finally
            Carnet.Quitter(fen)
        End Try
    End Sub
End Class
