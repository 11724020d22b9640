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
                                "Categ", "CategPaquet", "CategDivRpt", "CategResume", "RptCategsDivsTotauxSeulement", "Photos", "RapportNotes",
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
End Class
