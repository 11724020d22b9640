' Reads and writes the project's SQLite database (db\projet.db under the current directory, or the
' file at pathFichier for the photo folder) and moves the results into Infragistics grids and data
' sources. Each method opens its own connection, runs its query or its batch through
' executeTransaction, then closes the reader, command and connection before returning, so no
' connection stays open between calls. Door and window records in BarrePortes are joined to their
' rows in BarrePortesActivites: one method merges them into an open properties window, one loads
' them into editor data sources, and one deletes both. The other methods clear chosen tables,
' count activities per category, total costs per subcategory, and get or set the photo folder.
Imports System.Data.Common
Imports Mono.Data.SqliteClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinDataSource

Partial Public Class Projet

    ''' <summary>
    ''' Holds a parent number, the material, MD and Div cost totals of its children, and the surface
    ''' of the space.
    ''' </summary>
    Structure NoParent_coutEnfants

        Dim noParent As Integer
        Dim coutEnfantsMat As Double
        Dim coutEnfantsMD As Double
        Dim coutEnfantsDiv As Double
        Dim surface As Double 'Surface de l'espace

    End Structure

    ''' <summary>
    ''' For each activity of door or window numero, either adds its quantities to a matching
    ''' activity already in the window's activity grid or creates a new activity through
    ''' ajouterActivite and fills its two cost rows. nextNoActivite is passed by reference to
    ''' ajouterActivite, which can advance it, so the caller's counter carries on after this call.
    ''' </summary>
    Public Sub ajoutActivitesPorteFen(ByRef fenetreProprietesPiece As ProprietesBase, ByVal numero As Integer, ByRef nextNoActivite As Integer)

        Dim cn As SqliteConnection

        ' Resets and shows the shared progress dialog. DoEvents lets it paint before the blocking
        ' database work starts.
        VarGlob.pb.UltraProgressBar1.Value = 0
        VarGlob.pb.Message.Text = "Insertion des portes/fenêtres en cours..."
        VarGlob.pb.Show()
        Application.DoEvents()
        cn = New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")
        cn.Open()
        Dim cmd As SqliteCommand
        cmd = cn.CreateCommand
        ' The WHERE filter on a.Numero drops rows with no activity, so a number with no activities
        ' reads nothing and adds nothing. Sorting ascending on PorteEnTantQueTelle puts rows
        ' flagged -1 ahead of rows flagged 0.
        cmd.CommandText = "SELECT a.TypeActivite, a.NomItem, a.QteMat, a.UnitesMat, a.CoutUniMat, a.QteMD, a.UnitesMD, a.CoutUniMD, a.FournitQte, a.FournitUnites, b.TypePorteOuFen, b.MateriauCadrage FROM BarrePortes b LEFT OUTER JOIN BarrePortesActivites a ON b.Numero = a.Numero WHERE a.Numero = " & numero.ToString(formatBD) & " ORDER BY a.PorteEnTantQueTelle ASC"
        Dim dr As SqliteDataReader

        dr = cmd.ExecuteReader
        While dr.Read

            ' Adds 10 per activity row and caps the value at 95, so the bar reaches 100 only at
            ' the end. For example, 12 rows give 10, 20, …, 90, 95, 95, 95.
            Dim newValue As Integer = VarGlob.pb.UltraProgressBar1.Value + 10
            If newValue > 95 Then newValue = 95
            VarGlob.pb.UltraProgressBar1.Value = newValue
            'EXPERIMENTAL: Remplissage du tableau d'activité selon l'insertion éventuelle d'une activité ajoutée. Vise à remplacer laquantité pr
            Dim itemInsere As Boolean = 0
            'Pour chaque activité existante
            Dim Languefrancaisdehorreur As Infragistics.Win.UltraWinGrid.RowEnumerator = fenetreProprietesPiece.TableauActivites.Rows.GetEnumerator
            ' Compares the DB row with every grid row on type, name, units and unit costs. The
            ' loop does not stop at the first match, so each matching grid row is activated and
            ' gets the quantities added.
            While Languefrancaisdehorreur.MoveNext
                Dim current As Infragistics.Win.UltraWinGrid.UltraGridRow = Languefrancaisdehorreur.Current
                'Si une activité existante correspond à l'activité à ajouter
                If (current.Cells("TypeActivite").Value = dr("TypeActivite")) And (current.Cells("NomItem").Value = dr("NomItem")) And (current.Cells("unitesMD").Value = dr("UnitesMD")) And (current.Cells("coutUniMD").Value = dr("CoutUniMD")) And (current.Cells("unitesMat").Value = dr("UnitesMat")) And (current.Cells("coutUniMat").Value = dr("CoutUniMat")) Then
                    'Augmenter la quantité de l'activité existante au lieu d'en ajouter une nouvelle
                    For Each deselectionRow As UltraGridRow In fenetreProprietesPiece.TableauActivites.Selected.Rows
                        ' Clears the selection so that only the matching row ends up selected and
                        ' active.
                        deselectionRow.Selected = 0
                    Next
                    current.Selected = True
                    current.Activate()
                    ' TableauCouts is then read as the cost rows of the activated activity.
                    ' DoEvents lets pending UI events run before those rows are changed.
                    Application.DoEvents()

                    ' Needs at least two cost rows. Row 0 is changed only if it is typed Matériel
                    ' and row 1 only if it is typed Main d'oeuvre. For example, an existing
                    ' material quantity of 2 plus a QteMat of 1 gives 3, and coutRowUpdate then
                    ' recomputes that row.
                    If fenetreProprietesPiece.TableauCouts.Rows.Count > 1 Then
                        'Matériel
                        If fenetreProprietesPiece.TableauCouts.Rows(0).Cells("Type").Value = "Matériel" Then
                            fenetreProprietesPiece.TableauCouts.Rows(0).Cells("Quantité").Value += dr("QteMat")
                            fenetreProprietesPiece.coutRowUpdate(fenetreProprietesPiece.TableauCouts.Rows(0))
                        End If

                        'Main d'oeuvre
                        If fenetreProprietesPiece.TableauCouts.Rows(1).Cells("Type").Value = "Main d'oeuvre" Then
                            fenetreProprietesPiece.TableauCouts.Rows(1).Cells("Quantité").Value += dr("QteMD")
                            fenetreProprietesPiece.coutRowUpdate(fenetreProprietesPiece.TableauCouts.Rows(1))
                        End If

                    End If

                    ' Commits the edited cost cells to the grid's data source.
                    fenetreProprietesPiece.TableauCouts.UpdateData()
                    Application.DoEvents()
                    itemInsere = True

                End If
            End While
            ' No grid row matched, so this DB row becomes a new activity.
            If Not itemInsere Then
                Dim nomCateg As String
                'Déterminer le nom de la catégorie
                If CStr(dr("TypeActivite")).StartsWith("Peinture") Or CStr(dr("TypeActivite")).StartsWith("Sabl") Then
                    nomCateg = "Peinture Décoration"
                Else

                    If dr("TypePorteOuFen") = 0 Then
                        'Porte
                        nomCateg = "Cadrage et acc. Porte"
                    Else
                        'Fenêtre
                        nomCateg = "Cadrage et acc. Fenêtre"
                    End If
                End If

                'rapidité douteuse
                fenetreProprietesPiece.ajouterActivite("", dr("NomItem"), dr("TypeActivite"), False, False, False, False, "", nomCateg, CStr(dr("MateriauCadrage")), dr("FournitQte"), dr("FournitUnites"), nextNoActivite)
                ' The values are copied only if the new activity's cost table has exactly two
                ' rows, material then labour. QuantiteAuto False and the blue text mark each
                ' quantity as fixed from the stored values.
                If fenetreProprietesPiece.TableauCouts.Rows.Count = 2 Then
                    'Matériel
                    fenetreProprietesPiece.TableauCouts.Rows(0).Cells("Quantité").Value = dr("QteMat")
                    fenetreProprietesPiece.TableauCouts.Rows(0).Cells("Unités").Value = dr("UnitesMat")
                    fenetreProprietesPiece.TableauCouts.Rows(0).Cells("Coût unitaire").Value = dr("CoutUniMat")
                    fenetreProprietesPiece.TableauCouts.Rows(0).Cells("QuantiteAuto").Value = False
                    fenetreProprietesPiece.TableauCouts.Rows(0).Cells("Quantité").Appearance.ForeColor = Color.Blue
                    fenetreProprietesPiece.coutRowUpdate(fenetreProprietesPiece.TableauCouts.Rows(0))


                    'Main d'œuvre
                    fenetreProprietesPiece.TableauCouts.Rows(1).Cells("Quantité").Value = dr("QteMD")
                    fenetreProprietesPiece.TableauCouts.Rows(1).Cells("Quantité").Appearance.ForeColor = Color.Blue
                    fenetreProprietesPiece.TableauCouts.Rows(1).Cells("Unités").Value = dr("UnitesMD")
                    fenetreProprietesPiece.TableauCouts.Rows(1).Cells("Coût unitaire").Value = dr("CoutUniMD")
                    fenetreProprietesPiece.TableauCouts.Rows(1).Cells("QuantiteAuto").Value = False
                    fenetreProprietesPiece.coutRowUpdate(fenetreProprietesPiece.TableauCouts.Rows(1))
                    fenetreProprietesPiece.TableauCouts.UpdateData()
                End If
            End If
        End While
        ' The reader is closed before the connection that owns it.
        dr.Close()
        dr.Dispose()
        cn.Close()
        cmd.Dispose()
        cn.Dispose()

        ' The bar reaches 100 only here, after every row has been handled.
        VarGlob.pb.UltraProgressBar1.Value = 100
        VarGlob.pb.Hide()
    End Sub

    ''' <summary>
    ''' Removes the door or window header and all its activities in one batch run by
    ''' executeTransaction.
    ''' </summary>
    Public Sub supprimerActivitesPorteFen(ByVal numero As Integer)
        Dim cn As SqliteConnection
        cn = New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")
        cn.Open()
        Dim cmd As SqliteCommand
        cmd = cn.CreateCommand
        cmd.CommandText = "DELETE FROM BarrePortes WHERE Numero = " & numero.ToString(formatBD) & "; DELETE FROM BarrePortesActivites WHERE Numero = " & numero.ToString(formatBD) & ";"

        executeTransaction(cmd)
        cn.Close()
        cmd.Dispose()
        cn.Dispose()
    End Sub

    ''' <summary>
    ''' Loads door or window numero for editing. The first joined row fills the description, width
    ''' and height, which come from BarrePortes and so repeat on every row. The row flagged -1 goes
    ''' into activitesItem row 0, and every other row is appended to activitesAccessoires. If there
    ''' are no activities, the ByRef outputs stay as they were.
    ''' </summary>
    Public Sub initEditPorteFen(ByVal numero As Integer, ByRef descriptionBarre As String, ByRef largeur As Double, ByRef hauteur As Double, ByRef activitesItem As Infragistics.Win.UltraWinDataSource.UltraDataSource, ByRef activitesAccessoires As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        Dim cn As SqliteConnection
        cn = New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")

        Dim cmd As SqliteCommand
        cn.Open()
        cmd = cn.CreateCommand
        ' The descending sort puts the -1 row after the rows flagged 0.
        cmd.CommandText = "SELECT a.TypeActivite, a.NomItem, a.QteMat, a.UnitesMat, a.CoutUniMat, a.QteMD, a.UnitesMD, a.PorteEnTantQueTelle, a.CoutUniMD, b.Largeur, b.Hauteur, b.MateriauCadrage, b.DescriptionBarre FROM BarrePortes b LEFT OUTER JOIN BarrePortesActivites a ON b.Numero = a.Numero WHERE a.Numero = " & numero.ToString(formatBD) & " ORDER BY a.PorteEnTantQueTelle DESC"

        Dim dr As SqliteDataReader
        dr = cmd.ExecuteReader

        Dim isPasEncoreRempli As Boolean = True
        ' Accessories are rebuilt from scratch, and the item's AjouterOuiNon flag is cleared. The
        ' item stays unchecked unless a -1 row turns up.
        activitesAccessoires.Rows.Clear()
        If activitesItem.Rows.Count > 0 Then
            activitesItem.Rows(0).SetCellValue("AjouterOuiNon", False)
        End If
        While dr.Read
            ' Only the first row is used for the header values, since they are the same on every
            ' joined row.
            If isPasEncoreRempli Then
                descriptionBarre = CStr(dr("DescriptionBarre"))
                largeur = CDbl(dr("Largeur"))
                hauteur = CDbl(dr("Hauteur"))
                isPasEncoreRempli = False
            End If
            If dr("PorteEnTantQueTelle") = -1 Then


                activitesItem.Rows(0).SetCellValue("AjouterOuiNon", True)
                activitesItem.Rows(0).SetCellValue("TypeActivite", dr("TypeActivite"))
                activitesItem.Rows(0).SetCellValue("NomItem", dr("NomItem"))
                activitesItem.Rows(0).SetCellValue("QteMat", dr("QteMat"))
                activitesItem.Rows(0).SetCellValue("UnitesMat", dr("UnitesMat"))
                activitesItem.Rows(0).SetCellValue("CoutUniMat", dr("CoutUniMat"))
                activitesItem.Rows(0).SetCellValue("QteMD", dr("QteMD"))
                activitesItem.Rows(0).SetCellValue("UnitesMD", dr("UnitesMD"))
                activitesItem.Rows(0).SetCellValue("CoutUniMD", dr("CoutUniMD"))
            Else
                ' Rows.Add returns the new row, and its Index is used to fill the cells.
                Dim index As Integer = activitesAccessoires.Rows.Add.Index
                activitesAccessoires.Rows(index).SetCellValue("AjouterOuiNon", True)
                activitesAccessoires.Rows(index).SetCellValue("TypeActivite", dr("TypeActivite"))
                activitesAccessoires.Rows(index).SetCellValue("NomItem", dr("NomItem"))
                activitesAccessoires.Rows(index).SetCellValue("QteMat", dr("QteMat"))
                activitesAccessoires.Rows(index).SetCellValue("UnitesMat", dr("UnitesMat"))
                activitesAccessoires.Rows(index).SetCellValue("CoutUniMat", dr("CoutUniMat"))
                activitesAccessoires.Rows(index).SetCellValue("QteMD", dr("QteMD"))
                activitesAccessoires.Rows(index).SetCellValue("UnitesMD", dr("UnitesMD"))
                activitesAccessoires.Rows(index).SetCellValue("CoutUniMD", dr("CoutUniMD"))
            End If
        End While


        dr.Close()
        dr.Dispose()
        cn.Close()
        cmd.Dispose()
        cn.Dispose()
    End Sub

    ''' <summary>
    ''' Returns TypePorteOuFen for numero and sets materiauCadrage by reference. If no row is found,
    ''' it returns 0, the Integer default, and leaves materiauCadrage unchanged. Callers that test
    ''' for 0, such as ajoutActivitesPorteFen, will then treat the opening as a door.
    ''' </summary>
    Function getTypePorteOuFen(ByVal numero As Integer, ByRef materiauCadrage As String) As Integer

        Dim cn As SqliteConnection
        Dim typePorteOuFen As Integer
        cn = New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")

        Dim cmd As SqliteCommand
        cn.Open()
        cmd = cn.CreateCommand
        cmd.CommandText = "SELECT TypePorteOuFen, MateriauCadrage FROM BarrePortes WHERE Numero = " & numero.ToString(formatBD)
        Dim dr As SqliteDataReader
        dr = cmd.ExecuteReader

        If dr.Read Then

            typePorteOuFen = dr("TypePorteOuFen")
            materiauCadrage = dr("MateriauCadrage")

        End If

        dr.Close()
        dr.Dispose()
        cn.Close()
        cmd.Dispose()
        cn.Dispose()

        Return typePorteOuFen
    End Function

    ''' <summary>
    ''' Get the project categories with total cost
    ''' </summary>
    Public Sub getCategoriesEtSousCategProjet(ByRef listeCategEtSCateg As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        Dim cn As SqliteConnection
        cn = New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")


        cn.Open()
        Dim cmd As SqliteCommand = cn.CreateCommand

        ' Each distinct category is added as a top-level row with two zero values. These category
        ' rows are not summed here; only their child rows get totals.
        cmd.CommandText = "SELECT DISTINCT CategItem FROM Activites"

        Dim dr As SqliteDataReader = cmd.ExecuteReader
        'Ajout des categories dans la liste
        listeCategEtSCateg.Rows.Clear()
        While dr.Read
            listeCategEtSCateg.Rows.Add(dr("CategItem"), 0, 0)
        End While
        dr.Close()
        dr.Dispose()

        'Ajout des sous-categories
        For i As Integer = 0 To listeCategEtSCateg.Rows.Count - 1
            ' A new command is created for each category, after the previous category's reader has
            ' been closed.
            cmd.Dispose()
            cmd = cn.CreateCommand
            ' Single quotes in the category name are doubled so the SQL literal stays valid. The
            ' totals are sums of TotalTotal grouped by subcategory.
            cmd.CommandText = "SELECT SousCategItem, sum(TotalTotal) as Total FROM Activites WHERE CategItem = '" & CStr(listeCategEtSCateg.Rows(i).GetCellValue("NomCateg")).Replace("'", "''") & "' GROUP BY SousCategItem"
            dr = cmd.ExecuteReader
            While dr.Read
                ' Adds a row to the first child band holding the subcategory name, its total and
                ' three zeros.
                listeCategEtSCateg.Rows(i).GetChildRows(0).Add(dr("SousCategItem"), dr("Total"), 0, 0, 0)
            End While
            dr.Close()
            dr.Dispose()

        Next

        cn.Close()
        cmd.Dispose()
        cn.Dispose()

    End Sub


    ''' <summary>
    ''' Reads from the file at pathFichier instead of db\projet.db. Only the first row of
    ''' AttributsProjet is used. If the table is empty, the string is never assigned and Nothing is
    ''' returned.
    ''' </summary>
    Public Function getRepertoirePhotos() As String

        Dim cn As SqliteConnection
        cn = New SqliteConnection("URI=file:" & pathFichier & ",version=3")
        Dim repertoire As String
        Dim cmd As SqliteCommand
        cn.Open()
        cmd = cn.CreateCommand
        cmd.CommandText = "SELECT RepertoirePhotos FROM AttributsProjet"
        Dim dr As SqliteDataReader = cmd.ExecuteReader
        If dr.Read Then
            repertoire = dr("RepertoirePhotos")
        End If
        dr.Close()
        cn.Close()
        dr.Dispose()
        cmd.Dispose()
        cn.Dispose()
        Return repertoire
    End Function

    ''' <summary>
    ''' The write happens only when VarGlob.repertoirePhotos is set; the repertoire argument itself
    ''' is not checked. The UPDATE has no WHERE, so every row of AttributsProjet gets the value,
    ''' with quotes doubled for SQL.
    ''' </summary>
    Public Sub setRepertoirePhotos(ByVal repertoire As String)
        If Not VarGlob.repertoirePhotos Is Nothing Then
            Dim cn2 As SqliteConnection
            cn2 = New SqliteConnection("URI=file:" & pathFichier & ",version=3")
            cn2.Open()
            Dim cmd2 As SqliteCommand = cn2.CreateCommand
            cmd2.CommandText = "UPDATE AttributsProjet SET RepertoirePhotos = '" & repertoire.Replace("'", "''") & "'"
            executeTransaction(cmd2)
            cn2.Close()
            cmd2.Dispose()
            cn2.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Appends one statement group per checked flag into a single batch and runs it once through
    ''' executeTransaction. If no flag is set, the text stays empty and nothing is executed.
    ''' </summary>
    Public Sub nettoyage(ByVal FormesCheck As Boolean, ByVal ActivitesCheck As Boolean, ByVal PhotosCheck As Boolean, ByVal NotesCheck As Boolean, ByVal PortesCheck As Boolean, ByVal ItemsCheck As Boolean)

        Dim cn As SqliteConnection
        Dim cmd As SqliteCommand
        cn = New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")
        cn.Open()
        cmd = cn.CreateCommand
        cmd.CommandText = ""
        If PhotosCheck Then
            cmd.CommandText &= "DELETE FROM Images;"
        End If
        If NotesCheck Then
            cmd.CommandText &= "DELETE FROM Notes;"
        End If
        If PortesCheck Then
            ' Only rows of type Feuille de calcul whose deleted column is null are removed.
            cmd.CommandText &= "DELETE FROM PiecesEtNiveaux WHERE deleted is null and  Type = 'Feuille de calcul';"

        End If
        If ItemsCheck Then
            cmd.CommandText &= "DELETE FROM BarreItems;"
        End If
        If ActivitesCheck Then
            cmd.CommandText &= "DELETE FROM Activites;"
            cmd.CommandText &= "DELETE FROM CoutsActivite;"
            ' Once the activities are deleted, the cached node and child costs on every row are
            ' reset to zero, so stored totals do not keep sums of activities that no longer exist.
            cmd.CommandText &= "UPDATE PiecesEtNiveaux SET CoutNoeud = 0, CoutEnfants = 0, CoutNoeudMat = 0, CoutNoeudMD = 0, CoutNoeudDiv = 0, CoutEnfantsMat = 0, CoutEnfantsMD = 0, CoutEnfantsDiv = 0;"
        End If
        If FormesCheck Then
            cmd.CommandText &= "DELETE FROM Murs;"
            cmd.CommandText &= "DELETE FROM Dimensions;"
            ' Once walls and dimensions are deleted, the computed surfaces, perimeter, volume and
            ' adjustments are zeroed. The next statement clears the shape screenshots and sets
            ' HauteurGraphique back to 8.
            cmd.CommandText &= "UPDATE ResultatsEtAjustements SET Volume = 0, AjustementMurs = 0, AjustementPerimetre = 0, AjustementPlafond =0, AjustementPlancher =0, Perimetre = 0, SurfaceMurs = 0, SurfacePlancher =0, SurfacePlafond =0;"
            cmd.CommandText &= "UPDATE PiecesEtNiveaux SET ScreenShotForme = NULL, ScreenShotFormeBW = NULL, MursIntGraphique = 0, HauteurGraphique = 8, SurfaceCalculeeEnfants = 0;"
        End If
        If cmd.CommandText <> "" Then
            executeTransaction(cmd)
        End If
        cn.Close()
        cmd.Dispose()
        cn.Dispose()

    End Sub

    ''' <summary>
    ''' Sets each category row's Nombre to the number of activities in that category. Rows whose
    ''' Numero is -1 are neither reset nor updated.
    ''' </summary>
    Sub getCategCount(ByRef listeCategs As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        Dim cn As SqliteConnection
        cn = New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")

        Dim cmd As SqliteCommand
        cn.Open()
        cmd = cn.CreateCommand
        cmd.CommandText = "SELECT CategItem, COUNT(*) AS CountCateg FROM Activites GROUP BY CategItem"

        Dim dr As SqliteDataReader

        dr = cmd.ExecuteReader

        ' Setting every count to 0 first means a category with no activities shows 0 rather than
        ' an old count.
        For Each row As UltraDataRow In listeCategs.Rows
            If row.GetCellValue("Numero") <> -1 Then
                row.SetCellValue("Nombre", 0)
            End If
        Next
        While dr.Read

            ' Every grouped result is checked against every list row by Nom. A category missing
            ' from listeCategs is ignored.
            For Each row As UltraDataRow In listeCategs.Rows
                If row.GetCellValue("Numero") <> -1 Then
                    If row.GetCellValue("Nom") = dr("CategItem") Then
                        row.SetCellValue("Nombre", dr("CountCateg"))
                    End If
                End If

            Next

        End While
        dr.Close()
        cn.Close()
        dr.Dispose()
        cmd.Dispose()
        cn.Dispose()

    End Sub


End Class
