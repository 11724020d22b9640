Imports Gartetec
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTree

''' <summary>
''' J23-J27: cost tracking, taxes, fees and profit, payment schedule, invoicing, rate changes and
''' clean-up, on a small project made as the user makes it.
''' </summary>
Public Class J23_Couts
    Implements IDisposable

    ''' <summary>
    ''' Culture the test's thread had before Demarrer replaced it; it stays Nothing when Demarrer
    ''' was never called, and then Dispose leaves the culture as it is.
    ''' </summary>
    Private cultureAvant As Globalization.CultureInfo

    ''' <summary>
    ''' The test's thread gets back the culture it had before the test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes the test class instance after each test, so the fr-CA culture set by
        ' Demarrer does not carry over to the next test run on the same thread.
        If cultureAvant IsNot Nothing Then Threading.Thread.CurrentThread.CurrentCulture = cultureAvant
    End Sub

    ''' <summary>
    ''' The main window as the program joins it, with the culture that MainProjet's load handler
    ''' gives the forms' thread once the licence is valid (fr-CA, two decimals). Set on the test's
    ''' thread: each Ui.Executer call runs with it.
    ''' </summary>
    Private Function Demarrer() As MainBase
        ' Saved before the change so that Dispose can put it back.
        cultureAvant = Threading.Thread.CurrentThread.CurrentCulture
        Dim culture As New Globalization.CultureInfo("fr-ca")
        ' With two decimals, amounts format as 29,50. Montant builds its expected strings under
        ' this same culture, so the test and the program agree on the comma and the currency sign.
        culture.NumberFormat.NumberDecimalDigits = 2
        Threading.Thread.CurrentThread.CurrentCulture = culture
        ' The culture is set before the window starts, so everything the program formats while it
        ' starts already uses it.
        Return Programme.Demarrer()
    End Function

    ''' <summary>
    ''' Adds a division through the add-division pane, as the user fills it: type, parent, name, OK.
    ''' </summary>
    Private Function AjouterDivision(ByVal fen As MainBase, ByVal type As String, ByVal nom As String) As UltraTreeNode
        Dim noeud As UltraTreeNode = Nothing
        Ui.Executer(Sub()
                        ' The handlers are called directly with Nothing arguments, as the menu
                        ' click would run them.
                        fen.AjoutDivision_Click(Nothing, Nothing)
                        ' The type row is found by the text of its first cell; First throws when
                        ' no row matches, which fails the test at once.
                        Dim rangee As UltraGridRow = fen.ComboType.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells(0).Value) = type)
                        rangee.Activated = True
                        ' RowSelected is raised by hand after the row is activated, so that the
                        ' pane takes the chosen type before the parent is picked.
                        fen.ComboType_RowSelected(fen.ComboType, New RowSelectedEventArgs(rangee))
                        ' Takes the last parent offered for the chosen type; which division that
                        ' is depends on the order in which divisions were added.
                        fen.ComboParent.Rows(fen.ComboParent.Rows.Count - 1).Activated = True
                        fen.ComboNom.Text = nom
                        ' Cleared so that the new division gets no wardrobe value.
                        fen.ComboGardeRobe.Text = ""
                        ' The parent node is read while its row is still active, before OK; the
                        ' new node is then looked up among that parent's children.
                        Dim parent As UltraTreeNode = fen.ComboParent.ActiveRow.Cells(0).Value
                        fen.OK_Click(Nothing, Nothing)
                        ' Looks the new node up by its text under the parent; if two siblings
                        ' share the name, the first one is returned.
                        noeud = parent.Nodes.Cast(Of UltraTreeNode).First(Function(n) n.Text = nom)
                    End Sub)
        ' noeud is set inside the delegate, so the value returned here is only meaningful once
        ' Ui.Executer has run it to the end.
        Return noeud
    End Function

    ''' <summary>
    ''' Adds a blank activity of the category to the active room, then fills its material line
    ''' and its labour line as the user types them in the cost grid.
    ''' </summary>
    Private Sub AjouterActivite(ByVal fen As MainBase, ByVal categ As String, ByVal qteMat As Double, ByVal coutMat As Double, ByVal heures As Double, ByVal taux As Double)
        Ui.Executer(Sub()
                        Dim p As ProprietesPiece = fen.fenetreProprietesPiece
                        ' Adds a blank activity with the given category and the next free activity
                        ' number; the two cost rows filled below are taken at indexes 0 and 1 of
                        ' its cost grid.
                        p.ajouterActivite("-1", "", "", False, False, False, False, "", categ, "Autre", 0, "", fen.nextNoActivite)
                        ' Each array holds row index, quantity, unit cost and unit. Row 0 takes
                        ' the material figures and row 1 the labour ones; for the kitchen that is
                        ' 10 x 50 = 500 and 4 x 40 = 160.
                        For Each valeurs In {New Object() {0, qteMat, coutMat, "Pi²"}, New Object() {1, heures, taux, "Heures"}}
                            Dim rangee As UltraGridRow = p.TableauCouts.Rows(valeurs(0))
                            ' The row is made active before its cells change, as a user's click
                            ' into it would.
                            rangee.Activated = True
                            rangee.Cells("Unités").Value = valeurs(3)
                            rangee.Cells("Quantité").Value = valeurs(1)
                            rangee.Cells("Coût Unitaire").Value = valeurs(2)
                            ' Called only after all three cells are set, so the row is worked out
                            ' from its final unit, quantity and cost.
                            p.coutRowUpdate(rangee)
                        Next
                        ' Called once, after both rows, so that the activity's totals take the
                        ' material and labour lines together.
                        p.AjusteTotalActivites()
                    End Sub)
    End Sub

    ''' <summary>
    ''' A new project: building, level, a kitchen with a cabinet job (material 10 x 50 $, labour
    ''' 4 h x 40 $ = 660 $) and a bathroom with a plumbing job (material 2 x 100 $, labour 3 h x
    ''' 60 $ = 380 $). Project cost: 1040 $ (material 700 $, labour 340 $).
    ''' </summary>
    Private Function PetitProjet() As MainBase
        ' Every test that calls PetitProjet starts from these figures: 660 $ in the kitchen and
        ' 380 $ in the bathroom, 1040 $ in all.
        Dim fen As MainBase = Demarrer()
        AjouterDivision(fen, "Bâtiment", "Maison")
        AjouterDivision(fen, "Niveau", "Rez-de-chaussée")
        Dim cuisine As UltraTreeNode = AjouterDivision(fen, "Pièce", "Cuisine")
        Dim sdb As UltraTreeNode = AjouterDivision(fen, "Pièce", "Salle de bain")
        ' The room made active here is the one whose properties pane AjouterActivite fills, so
        ' each activity lands in the room set just before it.
        Ui.Executer(Sub() fen.Pieces.ActiveNode = cuisine)
        AjouterActivite(fen, "Armoires", 10, 50, 4, 40)
        Ui.Executer(Sub() fen.Pieces.ActiveNode = sdb)
        AjouterActivite(fen, "Plomberie", 2, 100, 3, 60)
        ' The kitchen is left active, so the "Coût division" panel reads the kitchen's 660 $ in
        ' later checks unless a test changes it.
        Ui.Executer(Sub() fen.Pieces.ActiveNode = cuisine)
        Return fen
    End Function

    ''' <summary>
    ''' Runs a private handler of a form (or of its base form), as the click on its control does.
    ''' </summary>
    Private Sub Declencher(ByVal f As Object, ByVal nom As String, Optional ByVal e As Object = Nothing)
        ' Starts from the runtime type, which may be a subclass of the form that declares the
        ' handler.
        Dim t As Type = f.GetType()
        ' DeclaredOnly hides inherited members, so each type up the chain is checked in turn until
        ' one declares a method of that name.
        While t.GetMethod(nom, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly) Is Nothing
            t = t.BaseType
        End While
        ' Called with the shape of an event handler: Nothing as sender and e as event data. Invoke
        ' wraps any exception the handler throws in a TargetInvocationException.
        t.GetMethod(nom, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly).Invoke(f, {Nothing, e})
    End Sub

    ''' <summary>
    ''' An answer to a modal window of type T; should it fail, the failure is kept in Ui.Vus and
    ''' the window closes, so that the test goes on to its checks.
    ''' </summary>
    Private Function Reponse(Of T As Form)(ByVal action As Action(Of T)) As Action(Of Form)
        ' Programme.Cliquer hands each modal window to one of these delegates. The cast to T
        ' throws if the window is of another type, and that failure is caught below like any
        ' other.
        Return Sub(f)
                   Try
                       action(CType(f, T))
                   Catch ex As Exception
                       ' The whole exception text is recorded, so that a test reading Ui.Vus can
                       ' see what went wrong.
                       Ui.Vus.Add("Exception: " & ex.ToString())
                       ' Abort ends the modal loop, so the dialog returns instead of leaving the
                       ' test waiting on an open window.
                       f.DialogResult = DialogResult.Abort
                   End Try
               End Sub
    End Function

    ''' <summary>
    ''' Answers Mono's file dialog as the user does: the file name typed in, then Save.
    ''' </summary>
    Private Sub Enregistrer(ByVal f As Form, ByVal chemin As String)
        ' Takes the first control whose exact type is ComboBox and whose text is empty; the
        ' GetType check skips controls derived from ComboBox.
        Ui.Tous(f).OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = chemin
        ' The button is found by its caption, so this depends on the dialog's button text being
        ' Save.
        Ui.Tous(f).OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
    End Sub

    ''' <summary>
    ''' Runs a statement on a data file of %APPDATA%\Gartetec: lays the data a job starts from, or
    ''' reads back what the job wrote.
    ''' </summary>
    Private Function Sql(ByVal fichier As String, ByVal requete As String) As Object
        ' Paths are relative to VarGlob.currentDirectory. The result is an Object: counts come
        ' back as Long, hence the 2L in the asserts, and real columns come back as Double.
        Return Programme.Lire(Path.Combine(VarGlob.currentDirectory, fichier), requete)
    End Function

    ''' <summary>
    ''' A text of the status bar.
    ''' </summary>
    Private Function Barre(ByVal fen As MainBase, ByVal panneau As String) As String
        Dim texte As String = Nothing
        ' The panel is read inside Ui.Executer, and its text is carried back through the closure.
        Ui.Executer(Sub() texte = fen.UltraStatusBar1.Panels(panneau).Text)
        Return texte
    End Function

    ''' <summary>
    ''' An amount as the program shows it (fr-CA currency).
    ''' </summary>
    Private Function Montant(ByVal valeur As Double) As String
        ' "c2" formats as currency with two decimals in the current culture, which Demarrer set to
        ' fr-CA, so Montant(29.5) gives the same text the labels show.
        Return valeur.ToString("c2")
    End Function

    <Fact>
    Public Sub J23_les_factures_d_une_categorie_donnent_le_cout_reel_l_ecart_et_l_export()
        Dim fen As MainBase = PetitProjet()
        ' The export is written under Programme.Racine, and the file is read back after the window
        ' closes.
        Dim csv As String = Path.Combine(Programme.Racine, "couts.csv")
        Dim g As GestionCouts = Nothing
        Dim ecart, ecartTx, total As String
        ' Cleared so that the messages checked at the end come from this test only.
        Ui.Vus.Clear()
        ' The answers after the menu text go to the modal windows in the order they open: cost
        ' tracking; the invoice-add window opened by the actual-cost editor button; the window
        ' opened by the print button, answered Cancel; and the file dialog of the CSV export.
        Programme.Cliquer(fen, "Gestion des coûts",
                          Reponse(Of GestionCouts)(Sub(f)
                                                       g = f
                                                       ' Row 0 is the Armoires category. The percentage is
                                                       ' typed as the user would type it, with its % sign.
                                                       g.TableauCouts.ActiveCell = g.TableauCouts.Rows(0).Cells("Pourcentage")
                                                       g.TableauCouts.ActiveCell.Value = "50 %"
                                                       g.TableauCouts.ActiveCell = g.TableauCouts.Rows(0).Cells("CoutReel")
                                                       ' The CoutReel editor button opens GestionCoutsAdd.
                                                       ' Its two invoices, 250 + 50,50 = 300,50, become the
                                                       ' category's actual cost.
                                                       Declencher(g, "CoutReelEditor_EditorButtonClick")
                                                       ' Read after the add window has closed, so the
                                                       ' labels already show the new difference.
                                                       ecart = g.EcartLabel.Text
                                                       ecartTx = g.EcartTxLabel.Text
                                                       ' The last row of Couts is the total row; 31,73 % is
                                                       ' 330 $ (half of 660 $) over 1040 $, rounded.
                                                       total = CStr(g.Couts.Rows(g.Couts.Rows.Count - 1).GetCellValue("Pourcentage"))
                                                       g.PrintButton.PerformClick()
                                                       g.ExportCSVButton.PerformClick()
                                                       ' Accept closes the window; the database checks
                                                       ' below read what it saved.
                                                       g.Accept.PerformClick()
                                                   End Sub),
                          Reponse(Of GestionCoutsAdd)(Sub(a)
                                                          ' Each row gives description, supplier, invoice
                                                          ' number, amount and date.
                                                          a.ListeFactures.Rows.Add("Armoires de cuisine", "Ébénisterie Tremblay", "F-101", 250.0, New Date(2026, 3, 2))
                                                          a.ListeFactures.Rows.Add("Quincaillerie", "Quincaillerie Côté", "F-102", 50.5, New Date(2026, 3, 5))
                                                          a.Accept.PerformClick()
                                                      End Sub),
                          Sub(f) f.DialogResult = DialogResult.Cancel,
                          Sub(f) Enregistrer(f, csv))
        ' Armoires: 50 % of 660 $ less the invoices (300,50 $) = 29,50 $; with taxes (14,975 %) 33,92 $.
        Assert.Equal(Montant(29.5), ecart)
        ' 29,50 x 1,14975 = 33,917..., shown rounded to 33,92.
        Assert.Equal(Montant(33.92), ecartTx)
        Assert.Equal("31,73 %", total)
        Assert.Contains(Ui.Vus, Function(v) v.StartsWith("Dépenses encourues pour la catégorie: Armoires"))
        Assert.Contains(Ui.Vus, Function(v) v.StartsWith(": Page"))
        Assert.Contains(": Exportation terminée avec succès", Ui.Vus)
        ' Two invoice rows are stored for the category, one for each line added above.
        Assert.Equal(2L, Sql("db/projet.db", "SELECT count(*) FROM Factures WHERE VraiNomCateg = 'Armoires'"))
        ' The stored actual cost is the sum of the invoices, 250 + 50,5.
        Assert.Equal(300.5, Sql("db/projet.db", "SELECT CoutReel FROM EstimeVSReel WHERE NomCateg = 'Armoires'"))
        Assert.Equal("50 %", Sql("db/projet.db", "SELECT Pourcentage FROM EstimeVSReel WHERE NomCateg = 'Armoires'"))
        ' Decoded as ISO-8859-1 to match the bytes of the export.
        Dim lignes() As String = File.ReadAllLines(csv, Text.Encoding.GetEncoding("ISO-8859-1"))
        ' In the sheet, B2*D2-C2 gives 660 x 50 % - 300,5 = 29,5, the same difference the window
        ' showed; the amounts are written with a dot whatever the culture.
        Assert.Equal("Armoires,=660,=300.5,50 %,=B2*D2-C2,", lignes(1))
        ' lignes(4) is the fifth line; its sums cover sheet rows 2 to 4, and the percentage column
        ' is left empty.
        Assert.Equal("Total,=sum(B2:B4),=sum(C2:C4),,=sum(E2:E4),", lignes(4))
    End Sub

    <Fact>
    Public Sub J23_la_depreciation_moyenne_passe_au_projet_et_a_son_total()
        Dim fen As MainBase = PetitProjet()
        Dim moyenne As String = Nothing
        Programme.Cliquer(fen, "Depreciation",
                          Reponse(Of GestionCoutsDepreciation)(Sub(g)
                                                                   ' 20 % of the kitchen's 660 $ gives the 132 $
                                                                   ' checked below as the depreciation of Armoires.
                                                                   g.TableauCouts.ActiveCell = g.TableauCouts.Rows(0).Cells("Pourcentage")
                                                                   g.TableauCouts.ActiveCell.Value = "20 %"
                                                                   ' Read before the transfer: 132 / 1040 = 12,69 %.
                                                                   moyenne = g.EcartLabel.Text
                                                                   ' The transfer hands the average to the main window,
                                                                   ' where pourcentDepr and the saved project both take
                                                                   ' it.
                                                                   g.TransferButton.PerformClick()
                                                                   g.Accept.PerformClick()
                                                               End Sub))
        ' 20 % of 660 $ out of 1040 $: 12,69 % on average, taken off the total with taxes.
        Assert.Equal("12,69 %", moyenne)
        ' The rate is kept rounded to two decimals, as exactly 12.69.
        Assert.Equal(12.69, fen.pourcentDepr)
        Assert.Equal(12.69, Sql("db/projet.db", "SELECT PourcentDepr FROM AutresProprietes"))
        Assert.Equal(132.0, Sql("db/projet.db", "SELECT CoutReel FROM Depreciation WHERE NomCateg = 'Armoires'"))
        ' 1040 x 1,14975 = 1195,74, and less 12,69 % that gives 1044,00.
        Assert.Equal("Total TTC: " & Montant(1040 * 1.14975 * (1 - 0.1269)), Barre(fen, "TotalTTC"))
    End Sub

    <Fact>
    Public Sub J23_la_conciliation_dit_quel_estime_est_le_plus_haut()
        Dim fen As MainBase = PetitProjet()
        Dim textes As New List(Of String)
        Programme.Cliquer(fen, "conciliation",
                          Reponse(Of GestionCoutsEstimes)(Sub(g)
                                                              ' The inner arrays are Double(), so the row index is
                                                              ' converted with CInt. Row 0 (Armoires) gets 700 and
                                                              ' row 1 (Plomberie) gets 380.
                                                              For Each valeurs In {({0, 700.0}), ({1, 380.0})}
                                                                  g.TableauCouts.ActiveCell = g.TableauCouts.Rows(CInt(valeurs(0))).Cells("CoutReel")
                                                                  g.TableauCouts.ActiveCell.Value = valeurs(1)
                                                                  ' Read after each entry. The figures fit 1040 $ less
                                                                  ' the amounts typed so far: 1040 - 700 = 340, then
                                                                  ' 1040 - 1080 = -40. The positive difference shows
                                                                  ' "inférieur" and the negative one "supérieur".
                                                                  textes.Add(g.EcartLabel.Text & " " & g.UltraLabel2.Text)
                                                              Next
                                                              g.Accept.PerformClick()
                                                          End Sub))
        ' 660 $ against 700 $, then 380 $ against 380 $: 340 $ less, then 40 $ more.
        Assert.Equal({Montant(340) & " (L'estimé à comparer est inférieur)", Montant(-40) & " (L'estimé à comparer est supérieur)"}, textes)
        ' Only the saved value of the kitchen row is checked in the conciliation table.
        Assert.Equal(700.0, Sql("db/projet.db", "SELECT CoutReel FROM ConciliationEstimes WHERE NomCateg = 'Armoires'"))
    End Sub

    ''' <summary>
    ''' In the kitchen's cabinet job the user deletes the labour line, then makes the material line
    ''' (10 x 50 $) a "Mat. et m.d." line: its 500 $ must count once, as Divers, not again as Matériel.
    ''' </summary>
    <Fact>
    Public Sub J23_une_ligne_de_cout_devenue_mat_et_md_apres_une_suppression_compte_une_fois()
        Dim fen As MainBase = PetitProjet()
        Dim p As ProprietesPiece = fen.fenetreProprietesPiece
        Ui.Executer(Sub()
                        ' Row 1 is the labour line. Deleting it asks for confirmation, which the
                        ' second delegate accepts.
                        p.TableauCouts.Rows(1).Selected = True
                        p.SupprCout.PerformClick()
                    End Sub, Sub(f) CType(f, CustomDialog).Accept.PerformClick())
        Ui.Executer(Sub()
                        Dim rangee As UltraGridRow = p.TableauCouts.Rows(0)
                        ' The material line becomes a combined material and labour line;
                        ' coutRowUpdate then sorts its 10 x 50 = 500 again.
                        rangee.Cells("Type").Value = "Mat. et m.d."
                        p.coutRowUpdate(rangee)
                    End Sub)
        Dim activite As UltraGridRow = p.TableauActivites.ActiveRow
        ' Material, Divers and Total of the activity read "0/500/500": the 500 moved from Matériel
        ' to Divers, and the total did not double.
        Assert.Equal("0/500/500", String.Join("/", {"Matériel", "Divers", "Total"}.Select(Function(c) CDbl(activite.Cells(c).Value))))
        ' The kitchen's cost goes from 660 to 500, since the 160 of labour was deleted.
        Assert.Equal("Coût division: " & Montant(500), Barre(fen, "CoutDivision"))
    End Sub

    ''' <summary>
    ''' Types a value in a percentage editor and leaves it, as the user does.
    ''' </summary>
    Private Sub Saisir(ByVal editeur As Control, ByVal texte As String, ByVal suivant As Control)
        ' The value is typed between focus in and focus out, so any handler that runs when the
        ' editor is left sees it; suivant must therefore be able to take focus.
        editeur.Focus()
        editeur.Text = texte
        suivant.Focus()
    End Sub

    <Fact>
    Public Sub J24_taxes_frais_et_versements_vont_au_projet_au_modele_et_aux_totaux()
        Dim fen As MainBase = PetitProjet()
        Dim finTravaux As String = Nothing
        Programme.Cliquer(fen, "Taxes", Reponse(Of Taxes)(Sub(t)
                                                              ' TPS goes from the template's 5 to 6 while TVQ
                                                              ' stays at 9,975, so the total tax rate becomes
                                                              ' 15,975.
                                                              Saisir(t.PourcentTPSCombo, "6", t.NumeroTPSText)
                                                              t.NumeroTPSText.Text = "123456789 RT0001"
                                                              t.Accept.PerformClick()
                                                          End Sub))
        Programme.Cliquer(fen, "Frais et profit...", Reponse(Of FraisEtProfit)(Sub(t)
                                                                                   Saisir(t.PourcentFraisCombo, "10", t.PourcentAdminCombo)
                                                                                   Saisir(t.PourcentAdminCombo, "5", t.PourcentProfitCombo)
                                                                                   Saisir(t.PourcentProfitCombo, "10", t.InclureFraisCheckbox)
                                                                                   ' Ticked so that the rates also go to the template,
                                                                                   ' as the assertion on vide.bft checks.
                                                                                   t.AppliquerFutur.Checked = True
                                                                                   t.Accept.PerformClick()
                                                                               End Sub))
        Programme.Cliquer(fen, "Échéanciers des versements...", Reponse(Of Versements)(Sub(t)
                                                                                           Saisir(t.pourcentSignatureCombo, "25", t.pourcentMiTravauxCombo)
                                                                                           Saisir(t.pourcentMiTravauxCombo, "35", t.AppliquerFutur)
                                                                                           ' Read before OK: 100 - 25 - 35 = 40 % is left for
                                                                                           ' the end of the work.
                                                                                           finTravaux = t.pourcentageFinTravauxText.Text
                                                                                           t.Accept.PerformClick()
                                                                                       End Sub))
        Assert.Equal("40 %", finTravaux)
        ' By hand: 1040 $; fees 10 % = 104 $; admin 5 % of 1144 $ = 57,20 $; profit 10 % of
        ' 1201,20 $ = 120,12 $; total 1321,32 $; taxes 6 % + 9,975 % = 15,975 %: 1532,40 $.
        Assert.Equal("Coût projet: " & Montant(1040), Barre(fen, "CoutProjet"))
        ' The kitchen is still the active room, so the division cost is its 660 $.
        Assert.Equal("Coût division: " & Montant(660), Barre(fen, "CoutDivision"))
        Assert.Equal("Total: " & Montant(1321.32), Barre(fen, "Total"))
        Assert.Equal("Total TTC: " & Montant(1532.4), Barre(fen, "TotalTTC"))
        Dim valeurs As String = "SELECT PourcentTPS || '/' || PourcentTaxes || '/' || NumeroTPS || '/' || PourcentFrais || '/' || PourcentAdmin || '/' || PourcentProfit || '/' || PourcentVersementSignature || '/' || PourcentVersementMiTravaux FROM AutresProprietes"
        ' SQLite's || turns the stored reals into text such as 6.0, which is why the expected
        ' string has dots and ".0".
        Assert.Equal("6.0/15.975/123456789 RT0001/10.0/5.0/10.0/25.0/35.0", Sql("db/projet.db", valeurs))
        Assert.Equal("6.0/15.975/123456789 RT0001/10.0/5.0/10.0/25.0/35.0", Sql("templates/vide.bft", valeurs))
    End Sub

    <Fact>
    Public Sub J24_l_ancien_calcul_compose_les_deux_taxes_et_ne_touche_pas_au_modele()
        Dim fen As MainBase = PetitProjet()
        Dim appliquerAuModele As Boolean
        Programme.Cliquer(fen, "Taxes", Reponse(Of Taxes)(Sub(t)
                                                              ' With the old method, TVQ is applied on top of TPS
                                                              ' instead of being added to it.
                                                              t.AncienneMethodeCheck.Checked = True
                                                              ' The box is found ticked on the first opening;
                                                              ' after it is unticked here, the second opening
                                                              ' finds it unticked, and the template keeps its
                                                              ' rates.
                                                              appliquerAuModele = t.AppliquerFutur.Checked
                                                              t.AppliquerFutur.Checked = False
                                                              t.Accept.PerformClick()
                                                          End Sub))
        Dim reouverture As Boolean
        Programme.Cliquer(fen, "Taxes", Reponse(Of Taxes)(Sub(t)
                                                              reouverture = t.AppliquerFutur.Checked
                                                              t.DialogResult = DialogResult.Cancel
                                                          End Sub))
        ' 5 % then 9,975 % on top: (1,05 x 1,09975 - 1) = 15,47375 %.
        Assert.True(appliquerAuModele)
        Assert.False(reouverture)
        Assert.Equal(15.47375, fen.pourcentTaxes, 5)
        ' AncienneMethode is stored as -1, the integer value of Visual Basic's True.
        Assert.Equal("15.47375/-1", Sql("db/projet.db", "SELECT PourcentTaxes || '/' || AncienneMethode FROM AutresProprietes"))
        ' The template still has 5 + 9,975 = 14,975 with the old method off.
        Assert.Equal("14.975/0", Sql("templates/vide.bft", "SELECT PourcentTaxes || '/' || AncienneMethode FROM AutresProprietes"))
        ' 1040 x 1,1547375 = 1200,93.
        Assert.Equal("Total TTC: " & Montant(1040 * 1.1547375), Barre(fen, "TotalTTC"))
    End Sub

    <Fact>
    Public Sub J24_la_barre_d_etat_prend_ses_pourcentages_et_la_main_d_oeuvre_hors_taxes()
        Dim fen As MainBase = PetitProjet()
        Ui.Executer(Sub()
                        ' The handlers are called in the order the editor raises them: enter edit
                        ' mode, text changed, before exit, after exit.
                        fen.PourcentFraisCombo_BeforeEnterEditMode(Nothing, Nothing)
                        fen.PourcentFraisCombo.Text = "10"
                        fen.PourcentFraisCombo_BeforeExitEditMode(Nothing, Nothing)
                        fen.PourcentFraisCombo_AfterExitEditMode(Nothing, Nothing)
                        fen.PourcentProfitCombo_BeforeEnterEditMode(Nothing, Nothing)
                        ' "cent" is not a number, so the profit edit is refused with the error
                        ' checked below, and PourcentProfit stays 0.
                        fen.PourcentProfitCombo.Text = "cent"
                        fen.PourcentProfitCombo_BeforeExitEditMode(Nothing, Nothing)
                        fen.PourcentProfitCombo_AfterExitEditMode(Nothing, Nothing)
                        ' Row 1 of TaxesMDCombo is the choice saved as TaxesMD 0, under which
                        ' labour is left out of the taxes.
                        fen.TaxesMDCombo.Rows(1).Activate()
                        ' AfterCloseUp is private, so it is reached through Declencher, with empty
                        ' event data.
                        Declencher(fen, "TaxesMDCombo_AfterCloseUp", EventArgs.Empty)
                    End Sub)
        Assert.Contains("Erreur: Veuillez entrer un nombre entre 0 et 99", Ui.Vus)
        ' 1040 $ + 10 % = 1144 $; the labour (340 $) is left out of the taxes: 1144 $ + 804 $ x
        ' 14,975 % = 1264,40 $.
        Assert.Equal("Total: " & Montant(1144), Barre(fen, "Total"))
        ' 1144 - 340 = 804 is taxed; 804 x 0,14975 = 120,40, and 1144 + 120,40 = 1264,40.
        Assert.Equal("Total TTC: " & Montant(1264.4), Barre(fen, "TotalTTC"))
        Assert.Equal("10.0/0.0/0", Sql("db/projet.db", "SELECT PourcentFrais || '/' || PourcentProfit || '/' || TaxesMD FROM AutresProprietes"))
    End Sub

    <Fact>
    Public Sub J24_les_fleches_des_versements_avancent_d_un_point_sans_passer_sous_zero()
        Dim fen As MainBase = PetitProjet()
        Dim textes As String = Nothing
        Programme.Cliquer(fen, "Échéanciers des versements...",
                          Reponse(Of Versements)(Sub(t)
                                                     ' The spin-button event data carries only the
                                                     ' direction, with no button item.
                                                     Dim fleche = Function(sens As Infragistics.Win.UltraWinEditors.SpinButtonItem) New Infragistics.Win.UltraWinEditors.SpinButtonClickEventArgs(Nothing, sens)
                                                     ' NextItem on the signature rate takes it from 50 to
                                                     ' 51.
                                                     Declencher(t, "pourcentSignatureCombo_EditorSpinButtonClick", fleche(Infragistics.Win.UltraWinEditors.SpinButtonItem.NextItem))
                                                     ' PreviousItem on the midway rate, already at 0,
                                                     ' leaves it at 0.
                                                     Declencher(t, "pourcentMiTravauxCombo_EditorSpinButtonClick", fleche(Infragistics.Win.UltraWinEditors.SpinButtonItem.PreviousItem))
                                                     textes = t.pourcentSignatureCombo.Text & "|" & t.pourcentMiTravauxCombo.Text
                                                     ' Unticked so that only the project takes the rates;
                                                     ' the template keeps 50/0.
                                                     t.AppliquerFutur.Checked = False
                                                     t.Accept.PerformClick()
                                                 End Sub))
        ' The template gives 50 % at the signature and 0 % midway.
        Assert.Equal("51|0", textes)
        Assert.Equal("51.0/0.0", Sql("db/projet.db", "SELECT PourcentVersementSignature || '/' || PourcentVersementMiTravaux FROM AutresProprietes"))
        Assert.Equal("50.0/0.0", Sql("templates/vide.bft", "SELECT PourcentVersementSignature || '/' || PourcentVersementMiTravaux FROM AutresProprietes"))
    End Sub

    ''' <summary>
    ''' The user types 60 % at the signature and 50 % midway, then OK: the error shows, the window
    ''' stays open and neither the project nor the template takes the rates.
    ''' </summary>
    <Fact>
    Public Sub J24_des_versements_de_plus_de_cent_pour_cent_sont_refuses()
        Dim fen As MainBase = PetitProjet()
        Dim resultat As DialogResult
        Ui.Vus.Clear()
        Programme.Cliquer(fen, "Échéanciers des versements...",
                          Reponse(Of Versements)(Sub(t)
                                                     Saisir(t.pourcentSignatureCombo, "60", t.pourcentMiTravauxCombo)
                                                     Saisir(t.pourcentMiTravauxCombo, "50", t.AppliquerFutur)
                                                     ' 60 + 50 = 110, which is over 100. Accept shows the
                                                     ' error and leaves DialogResult at None, so the
                                                     ' window does not close.
                                                     t.Accept.PerformClick()
                                                     resultat = t.DialogResult
                                                     ' Cancel is set from inside the answer, since the
                                                     ' window did not close by itself.
                                                     t.DialogResult = DialogResult.Cancel
                                                 End Sub))
        Assert.Contains("Erreur: La somme des pourcentages ne doit pas dépasser 100", Ui.Vus)
        Assert.Equal(DialogResult.None, resultat)
        ' The project keeps the template's 50/0.
        Assert.Equal("50.0/0.0", Sql("db/projet.db", "SELECT PourcentVersementSignature || '/' || PourcentVersementMiTravaux FROM AutresProprietes"))
        Assert.Equal("50.0/0.0", Sql("templates/vide.bft", "SELECT PourcentVersementSignature || '/' || PourcentVersementMiTravaux FROM AutresProprietes"))
    End Sub

    ''' <summary>
    ''' The user clicks the TVQ's down arrow ten times from 9,975 %, then OK: the rate stops at
    ''' 0,975 % and never goes below zero, in the window and in the project.
    ''' </summary>
    <Fact>
    Public Sub J24_la_fleche_de_la_tvq_ne_passe_pas_sous_zero()
        Dim fen As MainBase = PetitProjet()
        Dim texte As String = Nothing
        Programme.Cliquer(fen, "Taxes", Reponse(Of Taxes)(Sub(t)
                                                              For i As Integer = 1 To 10
                                                                  ' In this window each NextItem click lowers TVQ by
                                                                  ' one point, so ten clicks take 9,975 to 0,975.
                                                                  Declencher(t, "PourcentTVQCombo_EditorSpinButtonClick", New Infragistics.Win.UltraWinEditors.SpinButtonClickEventArgs(Nothing, Infragistics.Win.UltraWinEditors.SpinButtonItem.NextItem))
                                                              Next
                                                              texte = t.PourcentTVQCombo.Text
                                                              t.AppliquerFutur.Checked = False
                                                              t.Accept.PerformClick()
                                                          End Sub))
        ' Shown with the fr-CA decimal comma.
        Assert.Equal("0,975", texte)
        Assert.Equal(0.975, CDbl(Sql("db/projet.db", "SELECT PourcentTVQ FROM AutresProprietes")), 6)
        ' The total tax rate is now 5 (TPS) + 0,975 = 5,975.
        Assert.Equal(5.975, fen.pourcentTaxes, 6)
    End Sub

    ''' <summary>
    ''' The address book with one client card (Travail / Clients / Résidentiels).
    ''' </summary>
    Private Sub CarnetAvecUnClient()
        ' Writes to contacts.bdc before any window reads it: one category, one subcategory under
        ' it, and one contact whose street, city and postal code the invoice tests read back.
        Sql("db/contacts.bdc", "INSERT INTO Categories VALUES (1, 'Clients', 'Travail'); INSERT INTO SousCategories VALUES (1, 1, 'Résidentiels'); INSERT INTO Contacts VALUES (1, 1, 1, 'Gagnon, Louise', '', 'Louise', 'Gagnon', '', '12 rue des Érables', 'Lévis', 'Québec', 'Canada', 'G6V 1A1', '', '', '', '', '', '', '', '', '', '')")
    End Sub

    <Fact>
    Public Sub J25_une_facture_prend_le_client_du_carnet_et_ses_heures_au_taux()
        Dim fen As MainBase = PetitProjet()
        CarnetAvecUnClient()
        Dim client, totaux, montantFacture As String
        Ui.Vus.Clear()
        Programme.Cliquer(fen, "Facturation", Reponse(Of Facturation)(Sub(t)
                                                                          ' A blank invoice row is added and selected, so the
                                                                          ' fields filled below belong to it.
                                                                          Declencher(t, "AjoutActiviteVierge_Click")
                                                                          t.TableauFactures.Rows(0).Selected = True
                                                                          t.NoFactureText.Text = "2026-001"
                                                                          t.NomFicheClient.Text = "Gagnon"
                                                                          ' Enter in the client name box looks the typed name
                                                                          ' up in the address book and fills the client fields
                                                                          ' from the card found.
                                                                          Declencher(t, "NomFicheClient_KeyDown", New KeyEventArgs(Keys.Enter))
                                                                          client = t.NomFicheClient.Text & "|" & t.NoRueClient.Text & "|" & t.VilleClient.Text & "|" & t.CodePostalClient.Text
                                                                          ' Each row gives index, description, hours and rate;
                                                                          ' the grid's Total column gives 4,5 x 40 = 180 and 3
                                                                          ' x 60 = 180.
                                                                          t.DataCouts.Rows.Add(0, "Pose des armoires", 4.5, 40.0)
                                                                          t.DataCouts.Rows.Add(1, "Plomberie", 3.0, 60.0)
                                                                          totaux = String.Join("|", t.TableauCouts.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("Total").Value)))
                                                                          ' The preview goes through report printing and is
                                                                          ' recorded in Ui.Vus as a line that starts
                                                                          ' "Impression d'un rapport: Facture".
                                                                          Declencher(t, "ApercuFacture_Click")
                                                                          t.TableauFactures.Rows(0).Selected = False
                                                                          ' The invoice amount, 180 + 180 = 360, is read from
                                                                          ' DataFactures after the row is deselected.
                                                                          montantFacture = CStr(t.DataFactures.Rows(0).GetCellValue("Montant"))
                                                                          t.DialogResult = DialogResult.OK
                                                                      End Sub),
                          Sub(f) f.Close())
        Assert.Equal("Gagnon, Louise|12 rue des Érables|Lévis|G6V 1A1", client)
        Assert.Equal("180|180", totaux)
        Assert.Equal("360", montantFacture)
        Dim apercu As String = Ui.Vus.First(Function(v) v.StartsWith("Impression d'un rapport: Facture"))
        Assert.Contains("Gagnon, Louise | 12 rue des Érables | Lévis | Québec | Canada | G6V 1A1 | 2026-001", apercu)
        Assert.Contains("Pose des armoires | 4,5 | 40 | 180", apercu)
        ' The template's TPS of 5 and TVQ of 9,975 appear on the invoice.
        Assert.Contains("| 5 | 9,975", apercu)
    End Sub

    <Fact>
    Public Sub J25_le_client_choisi_dans_le_carnet_va_sur_la_facture()
        Dim fen As MainBase = PetitProjet()
        CarnetAvecUnClient()
        Dim client As String = Nothing
        Programme.Cliquer(fen, "Facturation", Reponse(Of Facturation)(Sub(t)
                                                                          Declencher(t, "AjoutActiviteVierge_Click")
                                                                          t.TableauFactures.Rows(0).Selected = True
                                                                          ' UltraButton1 opens the Contacts window, which the
                                                                          ' second delegate answers.
                                                                          Declencher(t, "UltraButton1_Click")
                                                                          client = t.NomFicheClient.Text & "|" & t.NoRueClient.Text & "|" & t.VilleClient.Text
                                                                          t.DialogResult = DialogResult.OK
                                                                      End Sub),
                          Reponse(Of Contacts)(Sub(c)
                                                   ' The top node is deselected and its first child
                                                   ' selected, so the people grid lists that
                                                   ' subcategory's one contact.
                                                   c.Arbre.Nodes(0).Selected = False
                                                   c.Arbre.Nodes(0).Nodes(0).Selected = True
                                                   c.TableauPersonnes.Rows(0).Selected = True
                                                   ' Double-clicking the person sends the card back to
                                                   ' the invoice, which fills its client fields.
                                                   Declencher(c, "TableauPersonnes_DoubleClick", EventArgs.Empty)
                                               End Sub))
        Assert.Equal("Gagnon, Louise|12 rue des Érables|Lévis", client)
    End Sub

    ''' <summary>
    ''' The price list with the kitchen's category (the shipped one, renamed): one item, 50 $ of
    ''' material a unit and 40 $ an hour of labour.
    ''' </summary>
    Private Sub ListeDePrix()
        Sql("db/items.bdi", "UPDATE Categories SET NomCategorie = 'Armoires'; INSERT INTO Categories VALUES (2, 'Plomberie', 1); INSERT INTO SousCategories VALUES (1, 1, 'Cuisine', 0); INSERT INTO Items VALUES (1, 1, 1, '1.1.1', 'Armoire murale', '', '', '', 0, 0, NULL, 0, '', '', 0, ''); INSERT INTO CoutsItems VALUES ('1.1.1', 0, 'Installation', 'Matériel', 'Unité(s)', 50); INSERT INTO CoutsItems VALUES ('1.1.1', 1, 'Installation', 'Main d''oeuvre', 'Heures', 40)")
    End Sub

    ''' <summary>
    ''' The labour-rate window: the category of row rangee ticked, the new rate, the targets, Update.
    ''' </summary>
    Private Sub NouveauTaux(ByVal fen As MainBase, ByVal rangee As Integer, ByVal taux As Double, ByVal bd As Boolean)
        Programme.Cliquer(fen, "Ajuster les coûts de main d'oeuvre...",
                          Reponse(Of ChangeCoutUni)(Sub(c)
                                                        ' In the tests below, row 0 changes the kitchen's
                                                        ' labour and row 1 changes the bathroom's.
                                                        c.ItemsTreeGrid.Rows(rangee).Cells("Checked").Value = True
                                                        ' The new rate is passed through Tag, not through
                                                        ' the editor's text.
                                                        c.NouveauTaux.Tag = taux
                                                        c.AppliquerBD.Checked = bd
                                                        c.AppliquerProjet.Checked = True
                                                        ' The next windows are answered Yes, then OK, then
                                                        ' OK.
                                                        c.MAJNouveauTaux.PerformClick()
                                                        ' Closed from inside the answer, once the update has
                                                        ' run.
                                                        c.Close()
                                                    End Sub),
                          Sub(f) f.DialogResult = DialogResult.Yes,
                          Sub(f) f.DialogResult = DialogResult.OK,
                          Sub(f) f.DialogResult = DialogResult.OK)
    End Sub

    <Fact>
    Public Sub J26_le_nouveau_taux_horaire_va_a_la_liste_de_prix_et_au_projet()
        Dim fen As MainBase = PetitProjet()
        ListeDePrix()
        Ui.Vus.Clear()
        NouveauTaux(fen, 0, 55, True)
        ' One item is updated in each target.
        Assert.Contains("Mise à jour de la B.D. terminée: 1 item(s) mis à jour dans la B.D.", Ui.Vus)
        Assert.Contains("Mise à jour du projet terminée: 1 item(s) mis à jour dans le projet", Ui.Vus)
        ' The labour line (NoLigne 1) goes from 40 to 55, and the material line stays at 50.
        Assert.Equal("50.0;55.0", Sql("db/items.bdi", "SELECT group_concat(CoutUnitaire, ';') FROM (SELECT CoutUnitaire FROM CoutsItems ORDER BY NoLigne)"))
        ' The kitchen's 4 h go from 40 $ to 55 $: 500 $ + 220 $.
        Assert.Equal("Coût division: " & Montant(720), Barre(fen, "CoutDivision"))
        ' 720 $ for the kitchen plus 380 $ for the bathroom.
        Assert.Equal("Coût projet: " & Montant(1100), Barre(fen, "CoutProjet"))
    End Sub

    <Fact>
    Public Sub J26_le_nouveau_taux_d_une_autre_piece_compte_dans_le_total_du_projet()
        Dim fen As MainBase = PetitProjet()
        ListeDePrix()
        ' With bd False the price list keeps its rates, and only the project changes.
        NouveauTaux(fen, 1, 55, False)
        ' The bathroom (not the active room) has 3 h at 60 $, now at 55 $: 1040 $ - 15 $.
        Assert.Equal("Coût division: " & Montant(660), Barre(fen, "CoutDivision"))
        ' 3 x 55 = 165 replaces 180, while the kitchen, the active room, stays at 660.
        Assert.Equal("Coût projet: " & Montant(1025), Barre(fen, "CoutProjet"))
    End Sub

    <Fact>
    Public Sub J26_tous_les_couts_montent_d_un_pourcentage_dans_la_liste_de_prix_et_le_projet()
        Dim fen As MainBase = PetitProjet()
        ListeDePrix()
        Dim lignesBD, lignesProjet As Integer
        ' ChangeCoutGen (WPF) hands its percentage as a fraction to these two methods.
        Ui.Executer(Sub()
                        ' 0.1 stands for +10 %: the two price-list lines, 50 and 40, become 55 and
                        ' 44.
                        lignesBD = fen.facade.changeCoutUniPourcentBD(0.1)
                        ' The project has four cost lines: material and labour in each of the two
                        ' rooms.
                        lignesProjet = fen.AjusterToutCout(0.1)
                    End Sub)
        Assert.Equal(2, lignesBD)
        Assert.Equal("55.0;44.0", Sql("db/items.bdi", "SELECT group_concat(CoutUnitaire, ';') FROM (SELECT CoutUnitaire FROM CoutsItems ORDER BY NoLigne)"))
        Assert.Equal(4, lignesProjet)
        ' 1040 x 1,1 = 1144 for the project, and 660 x 1,1 = 726 for the kitchen.
        Assert.Equal("Coût projet: " & Montant(1144), Barre(fen, "CoutProjet"))
        Assert.Equal("Coût division: " & Montant(726), Barre(fen, "CoutDivision"))
    End Sub

    <Fact>
    Public Sub J27_le_nettoyage_retire_les_activites_cochees_du_projet()
        Dim fen As MainBase = PetitProjet()
        ' dumpHD runs first; the count of 2 Activites rows in the next test shows that the
        ' project's activities are in projet.db once it has run.
        Ui.Executer(Sub() fen.dumpHD())
        ' Every box is ticked, but only the removal of activities is checked.
        Programme.Cliquer(fen, "Nettoyage", Reponse(Of Nettoyage)(Sub(c)
                                                                      For Each caseACocher In {c.PhotosCheck, c.NotesCheck, c.FormesCheck, c.ActivitesCheck, c.PortesCheck, c.ItemsCheck}
                                                                          caseACocher.Checked = True
                                                                      Next
                                                                      c.OK.PerformClick()
                                                                  End Sub),
                          Sub(f) f.DialogResult = DialogResult.Yes)
        Assert.Equal(0L, Sql("db/projet.db", "SELECT count(*) FROM Activites"))
        Assert.Equal(0L, Sql("db/projet.db", "SELECT count(*) FROM CoutsActivite"))
        ' The activities also leave the active room's Node, not only the file.
        Assert.Equal(0, CType(fen.Pieces.ActiveNode.Tag, Node).Activites.Count)
        Assert.Equal("Coût projet: " & Montant(0), Barre(fen, "CoutProjet"))
    End Sub

    <Fact>
    Public Sub J27_sans_confirmation_le_nettoyage_ne_retire_rien()
        Dim fen As MainBase = PetitProjet()
        Ui.Executer(Sub() fen.dumpHD())
        Programme.Cliquer(fen, "Nettoyage", Reponse(Of Nettoyage)(Sub(c)
                                                                      c.ActivitesCheck.Checked = True
                                                                      ' OK asks for confirmation, which is answered No;
                                                                      ' Annuler then closes the window.
                                                                      c.OK.PerformClick()
                                                                      c.Annuler.PerformClick()
                                                                  End Sub),
                          Sub(f) f.DialogResult = DialogResult.No)
        ' Both activities remain, and so does the 1040 $ cost.
        Assert.Equal(2L, Sql("db/projet.db", "SELECT count(*) FROM Activites"))
        Assert.Equal("Coût projet: " & Montant(1040), Barre(fen, "CoutProjet"))
    End Sub
End Class
