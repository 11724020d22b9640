Imports Gartetec

''' <summary>
''' J21, J22: reports and their combining into one PDF. Every report stops at the layout file's signature check
''' (Licence.loadMiseEnPage), which stays in force: no signed layout can be made here.
''' </summary>
Public Class J21_Rapports

    <Fact>
    Public Sub J21_chaque_rapport_du_menu_atteint_la_verification_de_la_mise_en_page()
        Dim fen As MainBase = Programme.Demarrer()
        Dim rtf As String = Path.Combine(Programme.Racine, "lettre.rtf")
        File.WriteAllText(rtf, "{\rtf1 Lettre}")
        Dim cles() As String = {"EvalCouts", "EvalCoutsSansCouts", "EvalCoutsSansQt", "EvalCoutsSansCoutsNiQt", "EvalCoutsSousTotal", "CoutPC",
                                "Categ", "CategDivRpt", "RptCategsDivsTotauxSeulement", "Photos", "RapportNotes",
                                "Page couverture", "RapportContacts", "Formes", "Resume", "ResumeSansDetails", "ResumeContrat", "BDItems", "rtffile"}
        For Each cle As String In cles
            Ui.Vus.Clear()
            If cle = "rtffile" Then
                Programme.Cliquer(fen, cle, Sub(f)
                                                ChoisirFichier(f, rtf)
                                            End Sub)
            Else
                Programme.Cliquer(fen, cle)
            End If
            Assert.Equal(cle & ": Erreur lors du chargement de la mise en page", cle & Ui.Vus.Last())
            Assert.False(VarGlob.pb.Visible)
        Next
        Assert.Empty(Application.OpenForms.OfType(Of Form1)().Where(Function(v) v.Visible))
    End Sub

    <Fact>
    Public Sub J22_combiner_exporte_chaque_rapport_choisi_puis_appelle_pdftk()
        Dim fen As MainBase = Programme.Demarrer()
        Ui.Vus.Clear()
        Dim choisis As String = Nothing
        Programme.Cliquer(fen, "combiner", Sub(f)
                                               Dim c As CombinerRapports = CType(f, CombinerRapports)
                                               c.Generer.PerformClick()
                                               For Each cle As String In {"EvalCouts", "Page couverture"}
                                                   c.AvailableRapportsList.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) r.Cells(1).Value = cle).Selected = True
                                                   c.ChooseRapport.PerformClick()
                                               Next
                                               choisis = String.Join(", ", c.ChosenRapportsList.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) r.Cells(1).Value))
                                               c.Generer.PerformClick()
                                               c.Hide()
                                           End Sub)
        Assert.Equal("EvalCouts, Page couverture", choisis)
        Assert.Equal(": Vous devez choisir au moins un rapport", Ui.Vus(1))
        Assert.Equal({": Erreur lors du chargement de la mise en page", ": Erreur lors du chargement de la mise en page"}, Ui.Vus.Skip(2))
        Assert.Empty(Directory.GetFiles(VarGlob.currentDirectory, "*.pdf"))
    End Sub

    ''' <summary>
    ''' Chooses a file in the file dialog that Mono shows (its form's owner is the OpenFileDialog), as the user does.
    ''' </summary>
    Private Shared Sub ChoisirFichier(ByVal f As Form, ByVal fichier As String)
        Dim dialogue = CType(f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), FileDialog)
        Dim champ = Function(nom As String) CType(GetType(FileDialog).GetField(nom, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialogue), Control)
        champ("fileNameComboBox").Text = fichier
        CType(champ("openSaveButton"), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub J22_un_fichier_RTF_choisi_reste_offert_et_un_rapport_retire_revient_dans_la_liste()
        Dim fen As MainBase = Programme.Demarrer()
        Dim rtf As String = Path.Combine(Programme.Racine, "lettre.rtf")
        File.WriteAllText(rtf, "{\rtf1 Lettre}")
        Dim lignes = Function(g As Infragistics.Win.UltraWinGrid.UltraGrid, colonne As Integer) g.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells(colonne).Value)).ToList()
        Dim choisis As List(Of String) = Nothing, offertsAvant As Integer, offertsPendant As List(Of String) = Nothing, offertsApres As List(Of String) = Nothing
        Programme.Cliquer(fen, "combiner", Sub(f)
                                               Dim c As CombinerRapports = CType(f, CombinerRapports)
                                               offertsAvant = c.AvailableRapportsList.Rows.Count
                                               For Each cle As String In {"EvalCouts", "rtffile"}
                                                   c.AvailableRapportsList.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) r.Cells(1).Value = cle).Selected = True
                                                   c.ChooseRapport.PerformClick()
                                               Next
                                               choisis = lignes(c.ChosenRapportsList, 2)
                                               offertsPendant = lignes(c.AvailableRapportsList, 1)
                                               While c.ChosenRapportsList.Rows.Count > 0
                                                   c.ChosenRapportsList.Rows(0).Selected = True
                                                   c.UnchooseRapport.PerformClick()
                                               End While
                                               offertsApres = lignes(c.AvailableRapportsList, 1)
                                               c.Hide()
                                           End Sub,
                          Sub(f) ChoisirFichier(f, rtf))
        Assert.Equal(2, choisis.Count)
        Assert.Equal("Fichier RTF: lettre.rtf", choisis(1))
        Assert.DoesNotContain("EvalCouts", offertsPendant)
        Assert.Contains("rtffile", offertsPendant)
        Assert.Equal(offertsAvant, offertsApres.Count)
        Assert.Equal("EvalCouts", offertsApres(0))
    End Sub
End Class
