Imports Gartetec

''' <summary>
''' J36: the forms that nothing opened. Aide is joined to its tool ("Aide sur les fonctions de base"),
''' to the Aide button of the division panel and to the Aide tool of the room shape window.
''' </summary>
Public Class J36_Formes

    <Fact>
    Public Sub J36_l_aide_montre_readme_rtf()
        Dim fen As MainBase = Programme.Demarrer()
        Dim texte As String = Nothing
        Programme.Cliquer(fen, "Aide sur les fonctions de base", Sub(f)
                                                                      texte = CType(f, Aide).RichTextBox1.Text
                                                                      f.Close()
                                                                  End Sub)
        Assert.StartsWith("Gartetec" & vbLf & vbLf & "Estimation des coûts de rénovation.", texte)
    End Sub
End Class
