Imports Gartetec

''' <summary>
''' J4-J7, J17, J28: project files.
''' </summary>
Public Class J04_Projets

    <Fact>
    Public Sub J04_un_nouveau_projet_part_du_modele_choisi()
        Dim fen As MainBase = Programme.Demarrer()
        Programme.Cliquer(fen, "Nouveau Projet", Sub(f) CType(f, Nouveau).OK.PerformClick())
        Assert.Equal("Sans titre - Gartetec", fen.Text)
        Assert.Equal("Sans titre", VarGlob.nomFichierGlob)
        Assert.Equal("Projet", fen.Pieces.Nodes(0).DataKey)
    End Sub

    ''' <summary>
    ''' Save as: the save dialog gets the file name and is closed with OK.
    ''' </summary>
    Private Function EnregistrerSous(ByVal fen As MainBase, ByVal nom As String) As String
        Dim fichier As String = Path.Combine(Programme.Racine, nom)
        Programme.Cliquer(fen, "Enregistrer sous...", Sub(f) Repondre(f, fichier))
        Return fichier
    End Function

    ''' <summary>
    ''' A file dialog answered as the user does: the name typed in its box, then its Save/Open button.
    ''' </summary>
    Private Sub Repondre(ByVal f As Form, ByVal fichier As String)
        Ui.Tous(f).OfType(Of ComboBox).First(Function(c) c.Text = "" OrElse c.Text = VarGlob.nomFichierGlob).Text = fichier
        Ui.Tous(f).OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
    End Sub

    ''' <summary>
    ''' One value read from a project file by plain SQL.
    ''' </summary>
    Private Function Lire(ByVal fichier As String, ByVal sql As String) As Object
        Using cnt As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" & fichier & ",version=3")
            cnt.Open()
            Using cmd = cnt.CreateCommand()
                cmd.CommandText = sql
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub J06_enregistrer_sous_copie_le_projet_et_ajoute_le_temps_passe()
        Dim fen As MainBase = Programme.Demarrer()
        VarGlob.heureOuverture = Date.Now.Ticks - TimeSpan.FromMinutes(10).Ticks
        Dim fichier As String = EnregistrerSous(fen, "maison.bfx")
        Assert.True(File.Exists(fichier))
        Assert.Equal("maison.bfx - Gartetec", fen.Text)
        Assert.InRange(CLng(Lire(fichier, "SELECT CompteurTemps FROM AttributsProjet")), TimeSpan.FromMinutes(10).Ticks, TimeSpan.FromMinutes(11).Ticks)
    End Sub

    <Fact>
    Public Sub J05_ouvrir_liste_les_projets_du_dossier_et_ouvre_le_choisi()
        Dim fen As MainBase = Programme.Demarrer()
        Dim fichier As String = EnregistrerSous(fen, "maison.bfx")
        Programme.Cliquer(fen, "Nouveau Projet", Sub(f) CType(f, Nouveau).OK.PerformClick())
        Dim listes As Integer
        Programme.Cliquer(fen, "Ouvrir ...", Sub(f)
                                                 Dim o As OuvertureProjet = CType(f, OuvertureProjet)
                                                 listes = o.TableauProjets.Rows.Count
                                                 o.TableauProjets.Rows(0).Activate()
                                                 o.OK.PerformClick()
                                             End Sub)
        Assert.Equal(1, listes)
        Assert.Equal("maison.bfx - Gartetec", fen.Text)
        Assert.Equal(fichier, VarGlob.pathFichierGlob)
    End Sub
End Class
