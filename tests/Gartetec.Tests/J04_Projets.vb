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
End Class
