Imports Gartetec
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTree
Imports Mono.Data.SqliteClient

''' <summary>
''' J14-J16: calculation sheets and the price list (its editor, its CSV and .bdi files).
''' </summary>
Public Class J14_ListeDePrix

    ''' <summary>
    ''' The rows of a query on a data file of the user's folder (db\items.bdi...).
    ''' </summary>
    Private Function Lire(ByVal fichier As String, ByVal sql As String) As List(Of String)
        Dim lignes As New List(Of String)
        Using conn As New SqliteConnection("URI=file:" & fichier & ",version=3")
            conn.Open()
            Dim cmd As SqliteCommand = conn.CreateCommand()
            cmd.CommandText = sql
            Dim lecteur As SqliteDataReader = cmd.ExecuteReader()
            While lecteur.Read()
                Dim valeurs As New List(Of String)
                For i As Integer = 0 To lecteur.FieldCount - 1
                    valeurs.Add(Convert.ToString(lecteur(i), Globalization.CultureInfo.InvariantCulture))
                Next
                lignes.Add(String.Join("|", valeurs))
            End While
            lecteur.Close()
        End Using
        Return lignes
    End Function

    Private Function Items() As String
        Return Path.Combine(VarGlob.currentDirectory, "db", "items.bdi")
    End Function

    <Fact>
    Public Sub J15_l_editeur_de_la_liste_de_prix_ajoute_renomme_supprime_et_cherche()
        Dim fen As MainBase = Programme.Demarrer()
        Dim ai As AjoutItem2 = fen.fenetreAjoutItem
        J11_Activites.CreerItem(fen, "Gypse 1/2", "35")
        J11_Activites.CreerItem(fen, "Plâtre", "12")
        J11_Activites.Executer(Sub()
                                   ' The sub-category renamed in its list.
                                   J11_Activites.Clic(ai.ModifSCatBouton)
                                   ai.SousCategList.EditingControl.Text = "Murs"
                                   ai.SousCategList.PerformAction(UltraGridAction.ExitEditMode)
                                   ' The second item deleted, after the warning.
                                   ai.ItemsList.Rows(1).Activate()
                                   ai.ItemsList.Rows(1).Selected = True
                               End Sub)
        J11_Activites.Executer(Sub() J11_Activites.Clic(ai.SupprItemBouton), Sub(f) f.DialogResult = DialogResult.Yes)
        Assert.Equal({"3|1|Murs"}, Lire(Items(), "SELECT NoCategorie, NoSousCategorie, NomSousCategorie FROM SousCategories"))
        Assert.Equal({"3.1.1|Gypse 1/2"}, Lire(Items(), "SELECT NoComplet, NomItem FROM Items"))
        Assert.Equal({"3.1.1"}, Lire(Items(), "SELECT DISTINCT NoItem FROM CoutsItems"))
        ' A new item takes the deleted one's number, and none of its costs.
        J11_Activites.Executer(Sub() J11_Activites.Clic(ai.AjoutItemBouton))
        Assert.Equal({"3.1.1|Main d'oeuvre|35", "3.1.2|Main d'oeuvre|0"}, Lire(Items(), "SELECT NoItem, TypeCout, CoutUnitaire FROM CoutsItems WHERE NoLigne = 1 ORDER BY NoItem"))
        ' The search keeps the lists to what holds the text.
        J11_Activites.Executer(Sub()
                                   ai.SearchTextBox.Focus()
                                   ai.SearchTextBox.Text = "Plâtre"
                               End Sub)
        Assert.Empty(ai.ItemsList.Rows.GetFilteredInNonGroupByRows())
        J11_Activites.Executer(Sub() ai.SearchTextBox.Text = "Gyp")
        Assert.Equal("Gypse 1/2", ai.ItemsList.Rows.GetFilteredInNonGroupByRows().Single().Cells("Nom").Value)
    End Sub
End Class
