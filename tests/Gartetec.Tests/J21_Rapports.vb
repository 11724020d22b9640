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
                                                Dim dialogue = CType(f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), FileDialog)
                                                Dim champ = Function(nom As String) CType(GetType(FileDialog).GetField(nom, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialogue), Control)
                                                champ("fileNameComboBox").Text = rtf
                                                CType(champ("openSaveButton"), Button).PerformClick()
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
End Class
