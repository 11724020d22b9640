Imports Gartetec
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTree

''' <summary>
''' J21, J22: reports and their combining into one PDF. Every report stops at the layout file's signature check
''' (Licence.loadMiseEnPage), which stays in force: no signed layout can be made here. The tests begin behind it, with
''' the two methods that afficherRapport calls around it.
''' </summary>
Public Class J21_Rapports

    ''' <summary>
    ''' A project made as the user makes it: two rooms with an activity of the price list each, a typed note and a
    ''' photo in the kitchen, and the project's information with a client.
    ''' </summary>
    Private Function Projet() As MainBase
        Dim cuisine As UltraTreeNode = Nothing
        Dim fen As MainBase = J11_Activites.AvecPiece(cuisine)
        Dim pp As ProprietesPiece = fen.fenetreProprietesPiece
        ' Two price-list items, then one per room: painting in the kitchen at quantity 10 and unit
        ' cost 2,5, drywall in the living room at quantity 2, which the report tests read as 25 of
        ' material and 90 of labour (10 × 2 + 2 × 35).
        J11_Activites.CreerItem(fen, "Peinture", "2")
        J11_Activites.CreerItem(fen, "Gypse", "35")
        J11_Activites.Accepter(fen, "Peinture")
        ' The second argument answers the photo file dialog with an 80 × 60 picture named mur.jpg.
        J11_Activites.Executer(Sub()
                                   J11_Activites.Saisir(pp.TableauCouts, pp.TableauCouts.Rows(0), "Quantité", "10")
                                   J11_Activites.Saisir(pp.TableauCouts, pp.TableauCouts.Rows(0), "Coût unitaire", "2,5")
                                   fen.Notes_Click(fen.Notes, EventArgs.Empty)
                                   fen.fenNotes.TextNote.Text = "Poser le carrelage"
                                   fen.fenNotes.Close()
                                   fen.Photos_Click(fen.Photos, EventArgs.Empty)
                                   fen.fenImages.AjoutImage.PerformClick()
                                   ' Focus enters the description box and then leaves it for the
                                   ' thumbnails before the window closes, as a user's typing
                                   ' would.
                                   fen.fenImages.DescriptionText.Focus()
                                   fen.fenImages.DescriptionText.Text = "Mur nord"
                                   fen.fenImages.thumbsImages.Focus()
                                   fen.fenImages.Close()
                               End Sub, J29_Photos.Choisir(J29_Photos.Photo("mur.jpg", 80, 60)))
        ' The living room is made active after its creation so the next accepted item lands in it.
        Dim salon As UltraTreeNode = J11_Activites.AjouterDivision(fen, "Pièce", "Salon")
        J11_Activites.Executer(Sub() fen.Pieces.ActiveNode = salon)
        J11_Activites.Accepter(fen, "Gypse")
        J11_Activites.Executer(Sub() J11_Activites.Saisir(pp.TableauCouts, pp.TableauCouts.Rows(0), "Quantité", "2"))
        Programme.Cliquer(fen, "InfoProjet", Sub(f)
                                                 CType(f, InfosProjet).NomFicheClient.Text = "Tremblay"
                                                 CType(f, InfosProjet).BoutonOK.PerformClick()
                                             End Sub)
        Return fen
    End Function

    ''' <summary>
    ''' The report code past the layout check, made and called as facade.afficherRapport and afficherRapport do: the
    ''' chosen report filled and exported to pdf, or shown in Form1, whose title and text it gives (and closes it).
    ''' </summary>
    Private Shared Function Rapporter(ByVal fen As MainBase, ByVal cle As String, Optional ByVal pdf As String = "", Optional ByVal rtf As String = "") As String
        ' Rapport gets the key, the working copy's projet.db, an export flag True only when a pdf
        ' path is given, and both paths; with no pdf the newest Form1 is read and closed,
        ' otherwise Nothing is returned.
        Dim vu As String = Nothing
        Ui.Executer(Sub()
                        Dim r As New Rapport(cle, VarGlob.currentDirectory & "\db\projet.db", pdf <> "", pdf, rtf) With {.fenetrePrin = fen}
                        r.remplirEtAfficher(r.choisirRapport())
                        If pdf = "" Then
                            Dim v As Form1 = Application.OpenForms.OfType(Of Form1).Last()
                            vu = v.Text & ": " & Ui.TexteDe(v)
                            v.Close()
                        End If
                    End Sub)
        Return vu
    End Function

    ''' <summary>
    ''' What a poppler tool (pdftotext, pdfinfo) writes for the arguments.
    ''' </summary>
    Private Shared Function Poppler(ByVal outil As String, ByVal arguments As String) As String
        ' UseShellExecute must be False for the output redirection; the output is read to its end,
        ' and the tool has to be found on the PATH.
        Using p As Process = Process.Start(New ProcessStartInfo(outil, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

    Private Shared Function Pages(ByVal pdf As String) As Integer
        ' pdfinfo prints a line such as "Pages:          3"; the group captures 3, and with no
        ' such line the empty capture makes CInt throw.
        Return CInt(Text.RegularExpressions.Regex.Match(Poppler("pdfinfo", pdf), "Pages:\s+(\d+)").Groups(1).Value)
    End Function

    ''' <summary>
    ''' Every key first goes through the menu, expected to stop at the layout check, then through
    ''' Rapporter past it, whose shown text must start with the key and contain the expected values.
    ''' </summary>
    <Fact>
    Public Sub J21_chaque_rapport_du_menu_montre_le_projet_derriere_la_verification_de_la_mise_en_page()
        Dim fen As MainBase = Projet()
        Dim rtf As String = Path.Combine(Programme.Racine, "lettre.rtf")
        File.WriteAllText(rtf, "{\rtf1 Lettre}")
        Dim cles() As String = {"EvalCouts", "EvalCoutsSansCouts", "EvalCoutsSansQt", "EvalCoutsSansCoutsNiQt", "EvalCoutsSousTotal", "CoutPC",
                                "CategDivRpt", "RptCategsDivsTotauxSeulement", "Categ", "CategPaquet", "CategResume", "Photos", "RapportNotes",
                                "Page couverture", "Resume", "ResumeSansDetails", "ResumeContrat", "RapportContacts", "Formes", "rtffile"}
        Dim activites() As String = {"Cuisine", "Peinture", "Gypse", "| 25 | Matériel |", "| 70 | Main d'oeuvre |"}
        Dim propres As New Dictionary(Of String, String()) From {{"Photos", {"Cuisine", "Mur nord"}}, {"RapportNotes", {"Cuisine", "Poser le carrelage"}},
            {"Page couverture", {"Tremblay"}}, {"RapportContacts", {"Tremblay"}}, {"Formes", {"Cuisine", "Salon"}}, {"rtffile", {"Lettre"}}}
        ' The part after the first colon of the status bar's cost panel is parsed as a fr-CA
        ' currency amount, turned back into text later to match the summaries' total column.
        Dim coutProjet As Double = Double.Parse(fen.UltraStatusBar1.Panels("CoutProjet").Text.Split(":"c)(1), Globalization.NumberStyles.Currency, New Globalization.CultureInfo("fr-CA"))
        For Each cle As String In cles
            ' The menu prepares the project's data, then stops at the check.
            Ui.Vus.Clear()
            ' Only "rtffile" gets a file-dialog answer, the letter written above; the other keys
            ' get none.
            Programme.Cliquer(fen, cle, If(cle = "rtffile", {J29_Photos.Choisir(rtf)}, {}))
            ' Prefixing both sides with the key makes a failing assertion name the report.
            Assert.Equal(cle & ": Erreur lors du chargement de la mise en page", cle & Ui.Vus.Last())
            Dim vu As String = Rapporter(fen, cle, "", If(cle = "rtffile", rtf, ""))
            Assert.StartsWith(cle & ": ", vu)
            ' Reports listed in propres have their own expected text; every other report must show
            ' both rooms' activities and the cost rows of 25 material and 70 labour.
            For Each attendu As String In If(propres.ContainsKey(cle), propres(cle), activites)
                Assert.Contains(attendu, vu)
            Next
            ' The summaries' Resume row: material, labour, divers, and the total that the status bar shows.
            If cle.StartsWith("Resume") Then Assert.Contains(vbLf & "25 | 90 | 0 | " & coutProjet & " | ", vu)
        Next
        Dim pdf As String = Path.Combine(Programme.Racine, "evaluation.pdf")
        ' The same report is exported once to a pdf, and pdftotext with "-" writes its text to
        ' standard output for the same checks.
        Rapporter(fen, "EvalCouts", pdf)
        Dim texte As String = Poppler("pdftotext", pdf & " -")
        For Each attendu As String In activites
            Assert.Contains(attendu, texte)
        Next
    End Sub

    ''' <summary>
    ''' A level holding a room and an apartment with its own room, each with labour from the price list: the PC cost
    ''' report's roll-up gives the level the labour of both.
    ''' </summary>
    <Fact>
    Public Sub J21_le_rapport_CoutPC_additionne_au_niveau_sa_piece_et_son_appartement()
        ' Drywall at 35: quantity 2 in the kitchen and 1 in the apartment's room, so the level's
        ' CoutEnfantsMD is expected at 2 × 35 + 1 × 35 = 105.
        Dim cuisine As UltraTreeNode = Nothing
        Dim fen As MainBase = J11_Activites.AvecPiece(cuisine)
        Dim pp As ProprietesPiece = fen.fenetreProprietesPiece
        J11_Activites.CreerItem(fen, "Gypse", "35")
        J11_Activites.Accepter(fen, "Gypse")
        J11_Activites.Executer(Sub() J11_Activites.Saisir(pp.TableauCouts, pp.TableauCouts.Rows(0), "Quantité", "2"))
        J08_Arbre.Ajouter(fen, "Appartement", "Rez-de-chaussée", "Logement 1")
        J08_Arbre.Ajouter(fen, "Pièce", "Rez-de-chaussée/Logement 1", "Chambre")
        J11_Activites.Executer(Sub() fen.Pieces.ActiveNode = J08_Arbre.Noeud(fen, "Chambre"))
        J11_Activites.Accepter(fen, "Gypse")
        J11_Activites.Executer(Sub() J11_Activites.Saisir(pp.TableauCouts, pp.TableauCouts.Rows(0), "Quantité", "1"))
        Programme.Cliquer(fen, "CoutPC")
        Assert.Equal(105.0, CDbl(Programme.Lire("SELECT CoutEnfantsMD FROM PiecesEtNiveaux WHERE Nom = 'Rez-de-chaussée'")))
    End Sub

    ''' <summary>
    ''' Générer is clicked first with nothing chosen; after two reports are chosen, the second click
    ''' meets the layout check for each, yet result.pdf must hold exactly the pages of the temp PDFs
    ''' written here, in chosen order, and no temp file may remain.
    ''' </summary>
    <Fact>
    Public Sub J22_combiner_fusionne_par_pdftk_les_rapports_faits_derriere_la_verification()
        Dim fen As MainBase = Programme.Demarrer()
        Ui.Vus.Clear()
        Dim pagesTemp As Integer
        Programme.Cliquer(fen, "combiner", Sub(f)
                                               Dim c As CombinerRapports = CType(f, CombinerRapports)
                                               c.Generer.PerformClick()
                                               For Each cle As String In {"EvalCouts", "Page couverture"}
                                                   c.AvailableRapportsList.Rows.Cast(Of UltraGridRow).First(Function(r) r.Cells(1).Value = cle).Selected = True
                                                   c.ChooseRapport.PerformClick()
                                               Next
                                               ' Behind the check, the PDFs that Générer's exports would write, in the chosen list's order.
                                               For Each r As UltraGridRow In c.ChosenRapportsList.Rows
                                                   ' Temp files are numbered from 1 in the chosen
                                                   ' list's row order, the row index plus one.
                                                   Dim temp As String = VarGlob.currentDirectory & "/rapportTemp" & (r.Index + 1) & ".pdf"
                                                   Rapporter(fen, r.Cells("KeyRapport").Value, temp)
                                                   pagesTemp += Pages(temp)
                                               Next
                                               c.Generer.PerformClick()
                                               c.Hide()
                                           End Sub)
        ' Index 1 is the empty-choice message, and the two layout-check messages follow it, one
        ' per chosen report.
        Assert.Equal(": Vous devez choisir au moins un rapport", Ui.Vus(1))
        Assert.Equal({": Erreur lors du chargement de la mise en page", ": Erreur lors du chargement de la mise en page"}, Ui.Vus.Skip(2))
        Dim resultat As String = Path.Combine(VarGlob.currentDirectory, "result.pdf")
        Assert.Equal(pagesTemp, Pages(resultat))
        ' (?s) lets the dot cross line breaks, so the text must begin with the details report and
        ' the cover's text may come anywhere after it.
        Assert.Matches("(?s)^RptDetails.*RptCouverture", Poppler("pdftotext", resultat & " -"))
        Assert.Empty(Directory.GetFiles(VarGlob.currentDirectory, "rapportTemp*"))
    End Sub

    ''' <summary>
    ''' Choosing "rtffile" asks for a file, answered with the letter; it shows as "Fichier RTF:
    ''' lettre.rtf" in the chosen list, while the RTF entry stays offered and EvalCouts leaves the
    ''' offered list until unchosen.
    ''' </summary>
    <Fact>
    Public Sub J22_un_fichier_RTF_choisi_reste_offert_et_un_rapport_retire_revient_dans_la_liste()
        Dim fen As MainBase = Programme.Demarrer()
        Dim rtf As String = Path.Combine(Programme.Racine, "lettre.rtf")
        File.WriteAllText(rtf, "{\rtf1 Lettre}")
        ' lignes gives one column of a grid as strings: column 1 of the offered list holds the
        ' report key, column 2 of the chosen list its label.
        Dim lignes = Function(g As UltraGrid, colonne As Integer) g.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells(colonne).Value)).ToList()
        Dim choisis As List(Of String) = Nothing, offertsAvant As Integer, offertsPendant As List(Of String) = Nothing, offertsApres As List(Of String) = Nothing
        Programme.Cliquer(fen, "combiner", Sub(f)
                                               Dim c As CombinerRapports = CType(f, CombinerRapports)
                                               offertsAvant = c.AvailableRapportsList.Rows.Count
                                               For Each cle As String In {"EvalCouts", "rtffile"}
                                                   c.AvailableRapportsList.Rows.Cast(Of UltraGridRow).First(Function(r) r.Cells(1).Value = cle).Selected = True
                                                   c.ChooseRapport.PerformClick()
                                               Next
                                               choisis = lignes(c.ChosenRapportsList, 2)
                                               offertsPendant = lignes(c.AvailableRapportsList, 1)
                                               ' Row 0 is unchosen until the list is empty;
                                               ' afterwards the offered count must match the start
                                               ' and EvalCouts must be back at the top.
                                               While c.ChosenRapportsList.Rows.Count > 0
                                                   c.ChosenRapportsList.Rows(0).Selected = True
                                                   c.UnchooseRapport.PerformClick()
                                               End While
                                               offertsApres = lignes(c.AvailableRapportsList, 1)
                                               c.Hide()
                                           End Sub,
                          J29_Photos.Choisir(rtf))
        Assert.Equal(2, choisis.Count)
        Assert.Equal("Fichier RTF: lettre.rtf", choisis(1))
        Assert.DoesNotContain("EvalCouts", offertsPendant)
        Assert.Contains("rtffile", offertsPendant)
        Assert.Equal(offertsAvant, offertsApres.Count)
        Assert.Equal("EvalCouts", offertsApres(0))
    End Sub
End Class
