Imports Gartetec
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinExplorerBar
Imports Mono.Data.SqliteClient

''' <summary>
''' J14-J16: calculation sheets and the price list (its editor, its CSV and .bdi files).
''' </summary>
Public Class J14_ListeDePrix

    ''' <summary>
    ''' The rows of a query on a data file of the user's folder (db\items.bdi...).
    ''' </summary>
    Private Function Lire(ByVal fichier As String, ByVal sql As String) As List(Of String)
        ' Each row comes back as one string, its columns joined by "|" in select order, so a test
        ' can compare a whole query with a string array; the invariant culture makes a REAL such
        ' as 0.45 read "0.45" whatever the current culture.
        Dim lignes As New List(Of String)
        ' The Using block closes the connection at the end of every call, so each query opens the
        ' file again and sees what the program has written to it by then.
        Using conn As New SqliteConnection("URI=file:" & fichier & ",version=3")
            conn.Open()
            Dim cmd As SqliteCommand = conn.CreateCommand()
            cmd.CommandText = sql
            ' The reader is read to its end and closed before the connection is; a NULL column
            ' converts to an empty string, so an item with no code reads "3.1.2|Plâtre||Main
            ' d'oeuvre|55", with nothing between two pipes.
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

    ''' <summary>
    ''' Rebuilt on each call from VarGlob.currentDirectory, so it names the price list of whatever
    ''' folder that variable holds at the time of the call.
    ''' </summary>
    Private Function Items() As String
        Return Path.Combine(VarGlob.currentDirectory, "db", "items.bdi")
    End Function

    <Fact>
    Public Sub J15_l_editeur_de_la_liste_de_prix_ajoute_renomme_supprime_et_cherche()
        ' The editor window is taken from the main window once; every step below acts on that same
        ' instance.
        Dim fen As MainBase = Programme.Demarrer()
        Dim ai As AjoutItem2 = fen.fenetreAjoutItem
        ' From the shipped category, through the editor's visible buttons.
        J11_Activites.CreerItem(fen, "Gypse 1/2", "35")
        ' Both items go into the same category and sub-category, which the later queries show as
        ' items 1.1.1 and 1.1.2.
        J11_Activites.CreerItem(fen, "Plâtre", "12")
        J11_Activites.Executer(Sub()
                                   ' The category and the sub-category renamed in their lists.
                                   J11_Activites.Clic(ai.ModifCategBouton)
                                   ' A rename is typed into the grid's editing control and
                                   ' committed by ExitEditMode, as when the user leaves the cell;
                                   ' without that step the new name would stay in the editor only.
                                   ai.CategoriesList.EditingControl.Text = "Finition"
                                   ai.CategoriesList.PerformAction(UltraGridAction.ExitEditMode)
                                   J11_Activites.Clic(ai.ModifSCatBouton)
                                   ai.SousCategList.EditingControl.Text = "Murs"
                                   ai.SousCategList.PerformAction(UltraGridAction.ExitEditMode)
                                   ' The second item deleted, after the warning.
                                   ai.ItemsList.Rows(1).Activate()
                                   ai.ItemsList.Rows(1).Selected = True
                               End Sub)
        ' The action given after the click answers the warning dialog with Yes.
        J11_Activites.Executer(Sub() J11_Activites.Clic(ai.SupprItemBouton), Sub(f) f.DialogResult = DialogResult.Yes)
        ' One category and one sub-category remain, both still numbered 1, now under their new
        ' names.
        Assert.Equal({"1|Finition|1|Murs"}, Lire(Items(), "SELECT c.NoCategorie, c.NomCategorie, s.NoSousCategorie, s.NomSousCategorie FROM Categories c JOIN SousCategories s ON s.NoCategorie = c.NoCategorie"))
        Assert.Equal({"1.1.1|Gypse 1/2"}, Lire(Items(), "SELECT NoComplet, NomItem FROM Items"))
        ' The deleted item's costs went with it: only 1.1.1 still has rows in CoutsItems.
        Assert.Equal({"1.1.1"}, Lire(Items(), "SELECT DISTINCT NoItem FROM CoutsItems"))
        ' A new item takes the deleted one's number, and none of its costs.
        J11_Activites.Executer(Sub() J11_Activites.Clic(ai.AjoutItemBouton))
        ' The new item is numbered 1.1.2 again, and its first cost line holds 0 rather than the 12
        ' of the deleted Plâtre, while 1.1.1 keeps its 35.
        Assert.Equal({"1.1.1|Main d'oeuvre|35", "1.1.2|Main d'oeuvre|0"}, Lire(Items(), "SELECT NoItem, TypeCout, CoutUnitaire FROM CoutsItems WHERE NoLigne = 1 ORDER BY NoItem"))
        ' The search keeps the lists to what holds the text.
        J11_Activites.Executer(Sub()
                                   ' The box gets the focus before its text changes, as it does
                                   ' when the user types in it.
                                   ai.SearchTextBox.Focus()
                                   ai.SearchTextBox.Text = "Plâtre"
                               End Sub)
        ' Plâtre was deleted above, so no item row passes the filter.
        Assert.Empty(ai.ItemsList.Rows.GetFilteredInNonGroupByRows())
        J11_Activites.Executer(Sub() ai.SearchTextBox.Text = "Gyp")
        ' Part of a name is enough: "Gyp" keeps exactly the one row named Gypse 1/2.
        Assert.Equal("Gypse 1/2", ai.ItemsList.Rows.GetFilteredInNonGroupByRows().Single().Cells("Nom").Value)
        ' Cleared by its button, the search selects the first category and item again, which can be deleted.
        J11_Activites.Executer(Sub() J11_Activites.Clic(ai.UltraButton1))
        J11_Activites.Executer(Sub() J11_Activites.Clic(ai.SupprItemBouton), Sub(f) f.DialogResult = DialogResult.Yes)
        ' The first item, 1.1.1, was selected and deleted, leaving only the new 1.1.2 under its
        ' default name.
        Assert.Equal({"1.1.2|Nouvel item"}, Lire(Items(), "SELECT NoComplet, NomItem FROM Items"))
    End Sub
    ''' <summary>
    ''' The header the import requires: the test at 108 shows that a file without it is refused, and
    ''' the export writes it back as its first line. It has 23 fields separated by semicolons, and
    ''' each data row below also has 23, with costs in columns 7 and 9, Code in column 17, and the
    ''' first image's description and path in columns 20 and 21.
    ''' </summary>
    Private Const EnTeteCsv As String = "Categorie;NoCategorie;SousCategorie;Nom;Notes;MaterielUnites;MaterielCoutUnitaire;MainDOeuvreUnites;MainDOeuvreCoutUnitaire;MatMDUnites;MatMDCoutUnitaire;TempsRequis;TempsUnites;FournitQuantite;FournitType;PrixUnitaireReference;Code;CodeMarchand;DateModification;DescriptionImage1;Image1;DescriptionImage2;Image2"


    <Fact>
    Public Sub J16_un_csv_d_items_remplace_la_liste_de_prix_puis_s_exporte_en_csv_et_en_bdi()
        Dim fen As MainBase = Programme.Demarrer()
        ' The file sits in Programme.Racine and is written in ISO-8859-1, the same encoding that
        ' is used to read the export back, so accented names keep one byte per character.
        Dim csv As String = Path.Combine(Programme.Racine, "items.csv")
        File.WriteAllText(csv, EnTeteCsv & vbCrLf &
                          "Finition;3;Murs;Gypse 1/2;Pose vissée;P.C.;0,45;P.C.;1,10;;;0,02;P.C.;;;;G12;;2024-1-15;;;;" & vbCrLf &
                          "Finition;3;Murs;Plâtre;;;;Heures;55;;;;;;;;;;;;;;" & vbCrLf, Text.Encoding.GetEncoding("ISO-8859-1"))
        Dim oui As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Yes
        ' The menu entry is found by its text; the answers passed after it handle the confirmation
        ' (Yes) and the file choice (this CSV).
        Programme.Cliquer(fen, "Importer une base de données d'items", oui, J11_Activites.Fichier(csv))
        Assert.Contains("Importation terminée: L'importation s'est terminée avec succès", Ui.Vus)
        Dim items As String = Path.Combine(VarGlob.currentDirectory, "db", "items.bdi")
        ' The category keeps number 3 from the CSV's NoCategorie column, while the sub-category is
        ' numbered 1.
        Assert.Equal({"3|1|Finition|Murs"}, Lire(items, "SELECT c.NoCategorie, s.NoSousCategorie, c.NomCategorie, s.NomSousCategorie FROM Categories c JOIN SousCategories s ON s.NoCategorie = c.NoCategorie"))
        ' Each filled cost column becomes one CoutsItems line: Gypse 1/2 gets Matériel 0.45, then
        ' Main d'oeuvre 1.1 in NoLigne order; Plâtre has only its labour cost of 55 and an empty
        ' code.
        Assert.Equal({"3.1.1|Gypse 1/2|G12|Matériel|0.45", "3.1.1|Gypse 1/2|G12|Main d'oeuvre|1.1", "3.1.2|Plâtre||Main d'oeuvre|55"},
                     Lire(items, "SELECT i.NoComplet, i.NomItem, i.Code, c.TypeCout, c.CoutUnitaire FROM Items i JOIN CoutsItems c ON c.NoItem = i.NoComplet ORDER BY i.NoComplet, c.NoLigne"))
        ' The editor's item list already shows the imported items, without being reopened.
        Assert.Equal("Gypse 1/2", fen.fenetreAjoutItem.ItemsList.Rows(0).Cells("Nom").Value)
        ' Back out: to CSV (read back the way it is imported) and to .bdi (a copy).
        Dim sortie As String = Path.Combine(Programme.Racine, "sortie.csv")
        ' The same menu entry serves both formats: the file named here ends in .csv, and the one
        ' at 104 ends in .bdi.
        Programme.Cliquer(fen, "Exporter la base de données d'items actuelle", J11_Activites.Fichier(sortie))
        Dim lignes As String() = File.ReadAllLines(sortie, Text.Encoding.GetEncoding("ISO-8859-1"))
        Assert.Equal(EnTeteCsv, lignes(0))
        ' The export writes decimals with a point (0.45 and 1.1) even though they were read with
        ' commas; only the start of the line is checked.
        Assert.StartsWith("Finition;3;Murs;Gypse 1/2;Pose vissée;P.C.;0.45;P.C.;1.1;", lignes(1))
        ' One header line plus one line per item, not one per cost line: three in all.
        Assert.Equal(3, lignes.Length)
        Dim bdi As String = Path.Combine(Programme.Racine, "sortie.bdi")
        Programme.Cliquer(fen, "Exporter la base de données d'items actuelle", J11_Activites.Fichier(bdi))
        ' A .bdi export is the price-list file itself, byte for byte.
        Assert.Equal(File.ReadAllBytes(items), File.ReadAllBytes(bdi))
    End Sub

    <Fact>
    Public Sub J16_un_csv_sans_l_en_tete_est_refuse_et_la_liste_reste()
        Dim fen As MainBase = Programme.Demarrer()
        J11_Activites.CreerItem(fen, "Gypse 1/2", "35")
        Dim csv As String = Path.Combine(Programme.Racine, "autre.csv")
        ' The content has no expected header, and it is written with File.WriteAllText's default
        ' encoding, since it holds no accents.
        File.WriteAllText(csv, "Nom;Prix" & vbCrLf & "Gypse;12" & vbCrLf)
        ' Cleared so that Contains below only sees messages shown by this import.
        Ui.Vus.Clear()
        Programme.Cliquer(fen, "Importer une base de données d'items", Sub(f) f.DialogResult = DialogResult.Yes, J11_Activites.Fichier(csv))
        Assert.Contains("Erreur: Erreur lors de l'ouverture du fichier - Ce fichier n'est pas une base de données d'items", Ui.Vus)
        ' Refusing the file leaves the price list as it was, with its one item.
        Assert.Equal({"Gypse 1/2"}, Lire(Path.Combine(VarGlob.currentDirectory, "db", "items.bdi"), "SELECT NomItem FROM Items"))
    End Sub
    ''' <summary>
    ''' The calculation-sheet window opened from the room's button, as the user opens it (a modal
    ''' window): etapes run in it, the dialogs they open take the answers. Returns whether the window
    ''' was left open; it is then hidden, so that the test goes on.
    ''' </summary>
    Private Function DansLaFeuille(ByVal fen As MainBase, ByVal etapes As Action, ByVal ParamArray reponses() As Action(Of Form)) As Boolean
        ' Both locals are captured by the lambda and set while the modal window is open; they are
        ' read once Executer has returned.
        Dim ouverte As Boolean
        Dim erreur As Exception = Nothing
        ' The steps go first in the answer list and the caller's answers follow, so dialogs opened
        ' by the steps take those answers in order.
        J11_Activites.Executer(Sub() J11_Activites.Clic(fen.fenetreProprietesPiece.FcalculBouton),
                               {CType(Sub(f As Form)
                                    ' An exception is caught here so that the window is still
                                    ' hidden and the modal loop returns; it is thrown again after
                                    ' Executer returns, as a new exception carrying the whole
                                    ' text, stack trace included, of the original.
                                    Try
                                        etapes()
                                    Catch ex As Exception
                                        erreur = ex
                                    End Try
                                    ' Visible is read before Hide: False means the steps
                                    ' themselves closed the window (by Close or by an OK button),
                                    ' which is what the tests assert.
                                    ouverte = f.Visible
                                    f.Hide()
                                End Sub, Action(Of Form))}.Concat(reponses).ToArray())
        If erreur IsNot Nothing Then Throw New Exception(erreur.ToString())
        Return ouverte
    End Function

    ''' <summary>
    ''' Types text in the add-row at the bottom of a grid, as the user starts a new row.
    ''' </summary>
    Private Sub SaisirNouvelleLigne(ByVal grille As UltraGrid, ByVal colonne As String, ByVal texte As String)
        ' The grid is handled as a DataGridView; its columns carry their UltraGridColumn in Tag,
        ' which is how the column is found by its key.
        Dim dgv As DataGridView = grille
        ' Pending messages run first, so the rows, including the add-row, are in place before they
        ' are read.
        Application.DoEvents()
        Dim c As Integer = dgv.Columns.Cast(Of DataGridViewColumn).First(Function(x) CType(x.Tag, UltraGridColumn).Key = colonne).Index
        ' The last row is the add-row; putting the current cell in it starts a new row.
        dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(c)
        ' BeginEdit(True) selects the cell's whole content, so the text set next replaces it.
        dgv.BeginEdit(True)
        dgv.EditingControl.Text = texte
        ' Leaving edit mode commits the cell, and CommitRow then commits the new row itself;
        ' without CommitRow the row would still be in the making.
        grille.PerformAction(UltraGridAction.ExitEditMode)
        grille.PerformAction(UltraGridAction.CommitRow)
    End Sub

    <Fact>
    Public Sub J14_une_feuille_de_calcul_va_dans_la_piece_et_dans_la_barre_du_projet()
        Dim piece As UltraTreeNode = Nothing
        Dim fen As MainBase = J11_Activites.AvecPiece(piece)
        J11_Activites.CreerItem(fen, "Plinthe", "3")
        J11_Activites.CreerItem(fen, "Peinture", "2")
        Dim wiz As MainFCalcul = fen.fenetreWiz
        Dim pf As ProprietesBase = wiz.fenetreProprietesPiece
        Dim ai As AjoutItem2 = fen.fenetreAjoutItem
        ' A 40 by 30 PNG in a schemas folder, given later as the file chosen for the sheet's first
        ' schema.
        Dim schema As String = Path.Combine(Programme.Racine, "schemas", "escalier.png")
        Directory.CreateDirectory(Path.GetDirectoryName(schema))
        Using image As New Bitmap(40, 30)
            image.Save(schema, Imaging.ImageFormat.Png)
        End Using
        ' Builds the answer for a formula dialog: the dialog's first multiline text box receives
        ' the formula, then the dialog closes with OK.
        Dim formule = Function(texte As String) CType(Sub(f As Form)
                                                          Ui.Tous(f).OfType(Of TextBox).First(Function(t) t.Multiline).Text = texte
                                                          f.DialogResult = DialogResult.OK
                                                      End Sub, Action(Of Form))
        ' Picks an item by name in the price list, accepts it into the sheet, then clicks the
        ' first button inside the formula box, which opens the dialog that the next formula answer
        ' fills.
        Dim ajouter = Sub(nom As String)
                          Dim rangee As UltraGridRow = ai.ItemsList.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("Nom").Value) = nom)
                          rangee.Activate()
                          rangee.Selected = True
                          J11_Activites.Clic(ai.Accept)
                          J11_Activites.Clic(Ui.Tous(pf.FormuleText).OfType(Of Button).First())
                      End Sub
        ' The map state of a form's X window, as xwininfo reads it: IsViewable when it is on screen.
        Dim carte = Function(f As Form)
                        Application.DoEvents()
                        ' Runs xwininfo on the window's handle, taken as its X window id, and
                        ' returns the word after "Map State:"; if the output has no such line, the
                        ' failed match gives an empty string.
                        Using p As Process = Process.Start(New ProcessStartInfo("xwininfo", "-id " & f.Handle.ToInt64()) With {.UseShellExecute = False, .RedirectStandardOutput = True})
                            Return Text.RegularExpressions.Regex.Match(p.StandardOutput.ReadToEnd(), "Map State: (\w+)").Groups(1).Value
                        End Using
                    End Function
        ' Observations made while the modal window is open, checked in one assert once it has
        ' closed.
        Dim lu As New List(Of String)
        ' A new sheet: a variable, two activities from the price list opened over it, each with a
        ' formula on the variable, and a schema. The window and what opens over it take clicks.
        Assert.False(DansLaFeuille(fen, Sub()
                                            ' The sheet fills the sheet window's MDI area below its tab (20 pixels high).
                                            Dim mdi As MdiClient = wiz.Controls.OfType(Of MdiClient).Single()
                                            ' Example: for an MDI client of 800 by 600, the sheet
                                            ' must span from (0, 20) to (800, 600).
                                            Assert.Equal(Rectangle.FromLTRB(0, 20, mdi.ClientSize.Width, mdi.ClientSize.Height), pf.Bounds)
                                            J11_Activites.Clic(wiz.AjoutDivision)
                                            ' The variables grid shows in its expanded group, "Références", from its top across its width
                                            ' (the designer's 383-pixel group cuts off the grid's bottom).
                                            Dim grille As Rectangle = pf.TableauVariables.RectangleToScreen(pf.TableauVariables.ClientRectangle)
                                            ' Only a strip one pixel high along the grid's top
                                            ' edge is tested, so this checks the top across the
                                            ' full width and leaves the grid's bottom aside.
                                            lu.Add(CStr(pf.schemaGrp.RectangleToScreen(pf.schemaGrp.ClientRectangle).Contains(New Rectangle(grille.Location, New Size(grille.Width, 1)))))
                                            ' The first schema's check box and button lie in the sheet window.
                                            lu.Add(CStr({pf.PhotoCheck1, pf.PhotoBouton1}.All(Function(c) wiz.RectangleToScreen(wiz.ClientRectangle).Contains(c.RectangleToScreen(c.ClientRectangle)))))
                                            ' A variable Longueur is added through the add-row,
                                            ' and its value, 12, is then typed in the first row.
                                            SaisirNouvelleLigne(pf.TableauVariables, "Description", "Longueur")
                                            J11_Activites.Saisir(pf.TableauVariables, pf.TableauVariables.Rows(0), "Valeur", "12")
                                            J11_Activites.Clic(pf.AjoutActivite)
                                            ' All four are expected True: while the price list is
                                            ' open over the sheet, the sheet window and the sheet
                                            ' stay enabled, and the list is both visible and
                                            ' enabled.
                                            lu.Add(String.Join("|", wiz.Enabled, pf.Enabled, ai.Visible, ai.Enabled))
                                            lu.Add(carte(ai))
                                            ' The answers passed at 210 are taken in this order:
                                            ' the first formula for Plinthe, the second for
                                            ' Peinture, then the schema file for the photo button.
                                            ajouter("Plinthe")
                                            ajouter("Peinture")
                                            J11_Activites.Clic(pf.PhotoBouton1)
                                            ' Closing the sheet window from within the steps makes
                                            ' DansLaFeuille return False.
                                            wiz.Close()
                                        End Sub, formule("[//Longueur] * 2"), formule("[//Longueur]"), J11_Activites.Fichier(schema)))
        Assert.Equal({"True", "True", "True|True|True|True", "IsViewable"}, lu)
        ' Once the sheet window is closed, the main window is enabled again.
        Assert.True(fen.Enabled)
        ' Given back to the main window as the sheet closes, the price list opened from there shows.
        Dim vue As String = ""
        J11_Activites.Executer(Sub()
                                   J11_Activites.Clic(fen.AjoutItemBarreBouton)
                                   vue = carte(ai)
                               End Sub)
        Assert.Equal("IsViewable", vue)
        ' Opened again, it has its variable, its totals and its schema; the checked activity goes
        ' into the room and the window closes.
        lu.Clear()
        Assert.False(DansLaFeuille(fen, Sub()
                                            ' Values are read back from the grid cells after the
                                            ' sheet is reopened, not from the file.
                                            lu.Add(pf.TableauVariables.Rows(0).Cells("Description").Value & "=" & pf.TableauVariables.Rows(0).Cells("Valeur").Value)
                                            lu.AddRange(pf.TableauActivites.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("NomItem").Value & " " & r.Cells("Total").Value)))
                                            lu.Add(String.Join("|", wiz.Enabled, pf.PhotoPB1.Image IsNot Nothing))
                                            ' Only the first activity is checked for transfer, so
                                            ' only Plinthe is expected in the room afterwards.
                                            pf.TableauActivites.Rows(0).Cells("Transferer").Value = True
                                            pf.TableauActivites.Rows(1).Cells("Transferer").Value = False
                                            J11_Activites.Clic(pf.OKFeuilleCalcul)
                                        End Sub))
        ' Totals follow formula result times unit cost: Plinthe is 12 × 2 = 24 × 3 = 72, and
        ' Peinture is 12 × 2 = 24.
        Assert.Equal({"Longueur=12", "Plinthe 72", "Peinture 24", "True|True"}, lu)
        ' Saved as the program saves it (dumpHD), in db\fcalcul.bdf.
        J11_Activites.Executer(Sub() wiz.dumpHD())
        Dim fcalcul As String = Path.Combine(VarGlob.currentDirectory, "db", "fcalcul.bdf")
        ' The variable belongs to the sheet, stored as a PiecesEtNiveaux row named Nouvelle
        ' feuille.
        Assert.Equal({"Nouvelle feuille|Longueur|12"}, Lire(fcalcul, "SELECT p.Nom, v.Description, v.Valeur FROM Variables v JOIN PiecesEtNiveaux p ON p.NoPiece = v.NoPiece"))
        ' Each activity keeps its formula text, its result and its total, in its Ordre: 24 and 72
        ' for Plinthe, 12 and 24 for Peinture.
        Assert.Equal({"Plinthe|[//Longueur] * 2|24|72", "Peinture|[//Longueur]|12|24"}, Lire(fcalcul, "SELECT NomItem, Formule, FormuleResultat, TotalTotal FROM Activites ORDER BY Ordre"))
        Assert.Equal({"1"}, Lire(fcalcul, "SELECT COUNT(*) FROM Images"))
        ' Reads the room's grid in the main window's properties form, not the sheet's; qteMD holds
        ' the formula result, so Plinthe reads "24 72".
        Dim activites = Function() fen.fenetreProprietesPiece.TableauActivites.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("NomItem").Value & " " & r.Cells("qteMD").Value & " " & r.Cells("Total").Value))
        Assert.Equal({"Plinthe 24 72"}, activites())
        ' Saved to the project's bar under the name typed; the bar's item clicked in another room
        ' brings the activity in; in delete mode a click takes the item off the bar.
        Assert.False(DansLaFeuille(fen, Sub() J11_Activites.Clic(pf.OKFeuilleCalculBarre),
                                   Sub(f)
                                       ' The naming dialog gets the name that the bar item will
                                       ' show.
                                       CType(f, NomFCalcul).NomText.Text = "Escalier"
                                       f.DialogResult = DialogResult.OK
                                   End Sub))
        Dim item As UltraExplorerBarItem = fen.BarreCalcul.Groups(0).Items(0)
        Assert.Equal("Escalier", item.Text)
        ' A second room, Salon, is added and made active before the bar item's click handler is
        ' called with that item.
        Dim salon As UltraTreeNode = J11_Activites.AjouterDivision(fen, "Pièce", "Salon")
        J11_Activites.Executer(Sub()
                                   fen.Pieces.ActiveNode = salon
                                   fen.BarreCalcul_ItemClick(fen.BarreCalcul, New ItemEventArgs(item))
                               End Sub)
        ' The room receives the same activity with the same quantity and total as the first room.
        Assert.Equal({"Plinthe 24 72"}, activites())
        J11_Activites.Executer(Sub()
                                   ' Called with Nothing arguments, as no sender is needed; the
                                   ' next click on the item then removes it from the bar.
                                   fen.SupprimerPorte_Click(Nothing, Nothing)
                                   fen.BarreCalcul_ItemClick(fen.BarreCalcul, New ItemEventArgs(item))
                               End Sub)
        Assert.Equal(0, fen.BarreCalcul.Groups(0).Items.Count)
    End Sub
    <Fact>
    Public Sub J15_une_sous_categorie_supprimee_ne_rend_pas_ses_items_a_la_suivante()
        Dim fen As MainBase = Programme.Demarrer()
        Dim ai As AjoutItem2 = fen.fenetreAjoutItem
        J11_Activites.CreerItem(fen, "Gypse 1/2", "35")
        ' The only sub-category is deleted after its warning is answered Yes; it held the item
        ' created just before.
        J11_Activites.Executer(Sub() J11_Activites.Clic(ai.SupprSCatBouton), Sub(f) f.DialogResult = DialogResult.Yes)
        J11_Activites.Executer(Sub() J11_Activites.Clic(ai.AjoutSCatBouton))
        ' The new sub-category is the only one and shows no items: none of the deleted one's items
        ' were moved to it.
        Assert.Equal(1, ai.SousCategList.Rows.Count)
        Assert.Equal(0, ai.ItemsList.Rows.Count)
        ' UNION ALL lets a single query prove both tables empty: no item and no cost line is left.
        Assert.Empty(Lire(Items(), "SELECT NomItem FROM Items UNION ALL SELECT NoItem FROM CoutsItems"))
    End Sub
    <Fact>
    Public Sub J16_l_image_d_un_item_du_csv_s_affiche_et_revient_a_l_export()
        Dim fen As MainBase = Programme.Demarrer()
        ' The image folder sits next to the CSV, the folder named by the relative path in the
        ' CSV's Image1 column.
        Directory.CreateDirectory(Path.Combine(Programme.Racine, "items_images"))
        Using photo As New Bitmap(40, 30)
            Graphics.FromImage(photo).Clear(Color.Red)
            photo.Save(Path.Combine(Programme.Racine, "items_images", "gypse.jpg"), Imaging.ImageFormat.Jpeg)
        End Using
        Dim csv As String = Path.Combine(Programme.Racine, "items.csv")
        File.WriteAllText(csv, EnTeteCsv & vbCrLf &
                          "Finition;3;Murs;Gypse 1/2;;P.C.;0,45;;;;;;;;;;;;;Panneau;items_images\gypse.jpg;;" & vbCrLf, Text.Encoding.GetEncoding("ISO-8859-1"))
        Programme.Cliquer(fen, "Importer une base de données d'items", Sub(f) f.DialogResult = DialogResult.Yes, J11_Activites.Fichier(csv))
        Dim items As String = Path.Combine(VarGlob.currentDirectory, "db", "items.bdi")
        ' The image is stored in the Images table, owned by item 3.1.1 and carrying its
        ' description.
        Assert.Equal({"3.1.1|Panneau"}, Lire(items, "SELECT IDProprietaire, Description FROM Images"))
        J11_Activites.Executer(Sub() fen.fenetreAjoutItem.Show())
        ' Showing the editor loads the picture of the selected item, the only one in the list.
        Assert.NotNull(fen.fenetreAjoutItem.PictureBox1.Image)
        ' The export goes to its own folder, so the image copied there is not the source file.
        Dim sortie As String = Path.Combine(Programme.Racine, "export", "sortie.csv")
        Directory.CreateDirectory(Path.GetDirectoryName(sortie))
        Programme.Cliquer(fen, "Exporter la base de données d'items actuelle", J11_Activites.Fichier(sortie))
        Dim ligne As String = File.ReadAllLines(sortie, Text.Encoding.GetEncoding("ISO-8859-1"))(1)
        ' On export the image is copied under a new name into an items_images folder next to the
        ' exported CSV, and the row carries that relative path.
        Assert.EndsWith(";Panneau;items_images\Gypse----1.jpg;;", ligne)
        Assert.True(File.Exists(Path.Combine(Programme.Racine, "export", "items_images", "Gypse----1.jpg")))
    End Sub
    <Fact>
    Public Sub J15_un_code_deja_pris_par_un_autre_item_est_refuse()
        Dim fen As MainBase = Programme.Demarrer()
        Dim ai As AjoutItem2 = fen.fenetreAjoutItem
        J11_Activites.CreerItem(fen, "Gypse 1/2", "35")
        ' Moving the focus on to the notes box makes the code box lose it, which is when the code
        ' is checked.
        Dim donnerCode = Sub(code As String)
                             J11_Activites.Executer(Sub()
                                                        ai.CodeText.Focus()
                                                        ai.CodeText.Text = code
                                                        ai.NotesText.Focus()
                                                    End Sub)
                         End Sub
        ' Gypse 1/2 is the item being edited at this point, so it receives code G12.
        donnerCode("G12")
        J11_Activites.CreerItem(fen, "Plâtre", "12")
        Ui.Vus.Clear()
        ' The item being edited is now Plâtre, which the query below shows gets P1.
        donnerCode("G12")
        Assert.Equal({"Erreur: Ce code est déjà utilisé par un autre item"}, Ui.Vus)
        ' The item had no code of its own, so the refused code leaves the box empty.
        Assert.Equal("", ai.CodeText.Text)
        donnerCode("P1")
        Assert.Equal({"Gypse 1/2|G12", "Plâtre|P1"}, Lire(Items(), "SELECT NomItem, Code FROM Items ORDER BY NoItem"))
        ' Refused again, the box shows the item's own code, which leaving the box once more keeps.
        donnerCode("G12")
        ' Plâtre now owns P1, so the refused G12 puts P1 back in the box.
        Assert.Equal("P1", ai.CodeText.Text)
        J11_Activites.Executer(Sub()
                                   ai.CodeText.Focus()
                                   ai.NotesText.Focus()
                               End Sub)
        ' Leaving the box again with its own code changes nothing in the file.
        Assert.Equal({"Gypse 1/2|G12", "Plâtre|P1"}, Lire(Items(), "SELECT NomItem, Code FROM Items ORDER BY NoItem"))
    End Sub
    <Fact>
    Public Sub J13_les_activites_d_une_feuille_d_un_autre_bdf_sont_importees_dans_la_feuille()
        Dim piece As UltraTreeNode = Nothing
        Dim fen As MainBase = J11_Activites.AvecPiece(piece)
        J11_Activites.CreerItem(fen, "Plinthe", "3")
        Dim wiz As MainFCalcul = fen.fenetreWiz
        Dim pf As ProprietesBase = wiz.fenetreProprietesPiece
        J11_Activites.Executer(Sub()
                                   wiz.Show()
                                   J11_Activites.Clic(wiz.AjoutDivision)
                               End Sub)
        J11_Activites.Accepter(fen, "Plinthe")
        J11_Activites.Executer(Sub()
                                   wiz.Close()
                                   ' dumpHD runs after the window has closed, writing the sheet
                                   ' with its activity to fcalcul.bdf.
                                   wiz.dumpHD()
                               End Sub)
        Dim autre As String = Path.Combine(Programme.Racine, "autre.bdf")
        ' A copy of the saved file serves as another .bdf to import from.
        File.Copy(Path.Combine(VarGlob.currentDirectory, "db", "fcalcul.bdf"), autre)
        ' A second sheet takes the first one's activity from the other file.
        J11_Activites.Executer(Sub()
                                   wiz.Show()
                                   J11_Activites.Clic(wiz.AjoutDivision)
                                   ' The new sheet is renamed so that it cannot be mistaken for
                                   ' Nouvelle feuille in the other file.
                                   wiz.Pieces.ActiveNode.Text = "Escalier"
                                   J11_Activites.Clic(pf.TransferButton)
                               End Sub,
                               Sub(f)
                                   Dim imp As ImporterActivites = CType(f, ImporterActivites)
                                   ' Option index 1 is chosen before ChoisirBouton, whose file
                                   ' dialog takes the last answer, the copied file.
                                   imp.SourceOption.CheckedIndex = 1
                                   J11_Activites.Clic(imp.ChoisirBouton)
                                   ' The sheet is picked by its text among all nodes of the other
                                   ' file's tree, at any depth.
                                   imp.Pieces.ActiveNode = J11_Activites.Noeuds(imp.Pieces.Nodes).First(Function(n) n.Text = "Nouvelle feuille")
                                   J11_Activites.Clic(imp.GoButton)
                               End Sub,
                               J11_Activites.Fichier(autre))
        ' The import leaves the active sheet as it was and fills it with the other sheet's
        ' activity.
        Assert.Equal("Escalier", wiz.Pieces.ActiveNode.Text)
        Assert.Equal({"Plinthe"}, pf.TableauActivites.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("NomItem").Value)))
    End Sub
    <Fact>
    Public Sub J16_un_csv_au_cout_non_numerique_est_signale_et_la_liste_reste()
        Dim fen As MainBase = Programme.Demarrer()
        J11_Activites.CreerItem(fen, "Gypse 1/2", "35")
        Dim csv As String = Path.Combine(Programme.Racine, "items.csv")
        ' The material cost column holds a word, not a number.
        File.WriteAllText(csv, EnTeteCsv & vbCrLf & "Finition;3;Murs;Plâtre;;P.C.;douze;;;;;;;;;;;;;;;;" & vbCrLf, Text.Encoding.GetEncoding("ISO-8859-1"))
        Ui.Vus.Clear()
        Programme.Cliquer(fen, "Importer une base de données d'items", Sub(f) f.DialogResult = DialogResult.Yes, J11_Activites.Fichier(csv))
        ' Only the start and end of the message are checked: the fixed prefix and the value that
        ' could not be read.
        Assert.Contains(Ui.Vus, Function(v) v.StartsWith("Erreur: Erreur lors de l'ouverture du fichier.") AndAlso v.EndsWith("Valeur numérique invalide : douze"))
        Assert.Equal({"Gypse 1/2"}, Lire(Items(), "SELECT NomItem FROM Items"))
        ' The progress window is gone, and so is the half-filled working copy.
        Dim progres As Boolean = True
        ' The progress window's Visible is read through Ui.Executer rather than straight from the
        ' test.
        Ui.Executer(Sub() progres = VarGlob.pb.Visible)
        Assert.False(progres)
        ' No file named like the price list with .bak appended is left behind after the failed
        ' import.
        Assert.False(File.Exists(Items() & ".bak"))
    End Sub

    ''' <summary>
    ''' A row of one of the editor's lists dragged over another row's upper (or lower) half, then
    ''' dropped, as the mouse does it once the list is painted.
    ''' </summary>
    Private Sub Glisser(ByVal grille As UltraGrid, ByVal source As UltraGridRow, ByVal cible As UltraGridRow, ByVal enHaut As Boolean)
        Application.DoEvents()
        ' The row's rectangle is in grid client coordinates, while DragEventArgs carries screen
        ' coordinates, hence the conversion below.
        Dim zone As Rectangle = cible.GetUIElement().Rect
        ' The point is centred horizontally and a quarter of the row's height from its top or
        ' bottom: for a row at Top 20 with a height of 20, y is 25 for the upper half and 35 for
        ' the lower half.
        Dim ecran As Point = grille.PointToScreen(New Point(zone.X + zone.Width \ 2, If(enHaut, zone.Top + zone.Height \ 4, zone.Bottom - zone.Height \ 4)))
        ' The data carries the dragged row object itself.
        Dim donnees As New DataObject(source)
        For Each nom As String In {"OnDragOver", "OnDragDrop"}
            ' OnDragOver and OnDragDrop are protected members of Control, so they are called by
            ' reflection, in that order, as during a real drag, with no keys held and Move both
            ' allowed and chosen.
            GetType(Control).GetMethod(nom, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grille, {New DragEventArgs(donnees, 0, ecran.X, ecran.Y, DragDropEffects.Move, DragDropEffects.Move)})
        Next
    End Sub

    <Fact>
    Public Sub J15_glisser_un_item_une_sous_categorie_et_une_categorie_au_dessus_de_la_premiere()
        Dim fen As MainBase = Programme.Demarrer()
        Dim ai As AjoutItem2 = fen.fenetreAjoutItem
        For Each nom As String In {"Gypse 1/2", "Plâtre", "Peinture"}
            J11_Activites.CreerItem(fen, nom, "1")
        Next
        J11_Activites.Executer(Sub()
                                   ai.ItemsList.Rows(2).Activate()
                                   ai.ItemsList.Rows(2).Selected = True
                                   ' Peinture, the third row, dropped on the upper half of the
                                   ' first row, becomes first.
                                   Glisser(ai.ItemsList, ai.ItemsList.Rows(2), ai.ItemsList.Rows(0), True)
                               End Sub)
        Assert.Equal({"Peinture", "Gypse 1/2", "Plâtre"}, ai.ItemsList.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("Nom").Value)))
        ' The new order is saved in the Ordre column, not only shown in the list.
        Assert.Equal({"Peinture", "Gypse 1/2", "Plâtre"}, Lire(Items(), "SELECT NomItem FROM Items ORDER BY Ordre"))
        ' A second sub-category, then a second category, each dragged above the first.
        J11_Activites.Executer(Sub()
                                   ' The new sub-category is numbered 2; the list is painted
                                   ' before it is dragged.
                                   J11_Activites.Clic(ai.AjoutSCatBouton)
                                   Application.DoEvents()
                                   ai.SousCategList.Rows(1).Activate()
                                   ai.SousCategList.Rows(1).Selected = True
                                   Glisser(ai.SousCategList, ai.SousCategList.Rows(1), ai.SousCategList.Rows(0), True)
                               End Sub)
        Assert.Equal({"2", "1"}, ai.SousCategList.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("NumeroSansPrefixe").Value)))
        Assert.Equal({"2", "1"}, Lire(Items(), "SELECT NoSousCategorie FROM SousCategories ORDER BY Ordre"))
        J11_Activites.Executer(Sub()
                                   ' Category 4 is added through the facade rather than through a
                                   ' button, and the list is then reloaded so that it shows it.
                                   fen.facade.ajouteItemComplet("Categories", "4", 1)
                                   ai.loadCategories()
                                   Application.DoEvents()
                                   ai.CategoriesList.Rows(1).Activate()
                                   ai.CategoriesList.Rows(1).Selected = True
                                   Glisser(ai.CategoriesList, ai.CategoriesList.Rows(1), ai.CategoriesList.Rows(0), True)
                               End Sub)
        ' The dragged category comes first both in the list and in the file's Ordre.
        Assert.Equal({"4", "1"}, ai.CategoriesList.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("Numero").Value)))
        Assert.Equal({"4", "1"}, Lire(Items(), "SELECT NoCategorie FROM Categories ORDER BY Ordre"))
    End Sub
End Class
