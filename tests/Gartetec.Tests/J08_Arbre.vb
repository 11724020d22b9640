Imports Gartetec
Imports Infragistics.Win.UltraWinTree

''' <summary>
''' J8: the project tree (add a division, rename, delete, status colour).
''' </summary>
Public Class J08_Arbre

    ''' <summary>
    ''' "Ajouter une division" (its wardrobe suffix box emptied, as MainProjet's load handler leaves it): the type, the parent (by its label in the list) and the name, then OK.
    ''' </summary>
    Friend Shared Sub Ajouter(ByVal fen As MainBase, ByVal type As String, ByVal parent As String, ByVal nom As String)
        Ui.Executer(Sub()
                        fen.ComboGardeRobe.Text = ""
                        fen.AjoutDivision_Click(fen.AjoutDivision, EventArgs.Empty)
                        fen.ComboType.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CStr(r.Cells(0).Value) = type).Activate()
                        Dim rangees = fen.ComboParent.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)
                        Dim rangee = rangees.FirstOrDefault(Function(r) r.Cells(1).Text = parent)
                        If rangee Is Nothing Then Throw New Exception("Parents: " & String.Join("; ", rangees.Select(Function(r) r.Cells(1).Text)))
                        rangee.Activate()
                        fen.ComboNom.Text = nom
                        fen.OK_Click(fen.OK, EventArgs.Empty)
                    End Sub)
    End Sub

    Friend Shared Function Noeud(ByVal fen As MainBase, ByVal texte As String) As UltraTreeNode
        Dim liste As New ArrayList
        For Each n As UltraTreeNode In fen.Pieces.Nodes
            liste.Add(n)
            fen.toutesLesNodes(n, liste)
        Next
        Return liste.Cast(Of UltraTreeNode).First(Function(n) n.Text = texte)
    End Function

    Private Function Lire(ByVal sql As String) As Object
        Using cnt As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" & Path.Combine(VarGlob.currentDirectory, "db", "projet.db") & ",version=3")
            cnt.Open()
            Using cmd = cnt.CreateCommand()
                cmd.CommandText = sql
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub J08_batiment_niveau_appartement_piece_puis_enregistres()
        Dim fen As MainBase = Programme.Demarrer()
        Dim projet As String = fen.Pieces.Nodes(0).Text
        Ajouter(fen, "Bâtiment", projet, "Maison")
        Ajouter(fen, "Niveau", "Maison", "Rez-de-chaussée")
        Ajouter(fen, "Appartement", "Rez-de-chaussée", "Logement 1")
        Ajouter(fen, "Pièce", "Rez-de-chaussée/Logement 1", "Cuisine")
        Assert.Equal("Logement 1", Noeud(fen, "Cuisine").Parent.Text)
        Assert.True(fen.UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled)
        Ui.Executer(Sub() fen.dumpHD())
        Assert.Equal("Pièce", Lire("SELECT Type FROM PiecesEtNiveaux WHERE Nom = 'Cuisine'"))
        Assert.Equal(Lire("SELECT NoPiece FROM PiecesEtNiveaux WHERE Nom = 'Logement 1'"), Lire("SELECT NoParent FROM PiecesEtNiveaux WHERE Nom = 'Cuisine'"))
    End Sub
End Class
