' Manages a project's activities and its item bar against SQLite files. ajouterActivite builds an
' activity for a piece from an item: it looks up the item's time and unit in items.bdi, inserts
' the activity into projet.db and copies the item's cost lines to it. ajusterQuantiteActivite
' later recomputes the automatic quantities and totals of those cost lines from the piece's
' surfaces and perimeter, then writes the sums back onto the activity row. The remaining methods
' store hierarchy order and ancestor text for pieces, save the project percentages, and fill or
' extend the explorer-bar item list and its category tabs in step with BarreItems. Each method
' opens and closes its own connection, and every write goes through executeTransaction.
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTabbedMdi
Imports System.IO
Imports Infragistics.Win.UltraWinToolbars
Imports System.Globalization
Imports Infragistics.Win.UltraWinCalcManager.FormulaBuilder
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.ServiceModel
Imports System.Security
Imports System.Linq
Imports System.Windows.Forms
Imports Mono.Data.SqliteClient

Partial Public Class Projet

    ''' <summary>
    ''' Adds one activity and its cost lines, in this order: build the description, find the item's
    ''' time and unit, insert the Activites row, find its NoActivite, set its Ordre, then insert the
    ''' CoutsActivite rows. Later steps need noAct from the lookup after the insert, so the order
    ''' cannot change.
    ''' </summary>
    Public Sub ajouterActivite(pieceKey As String, itemKey As String, itemText As String, typeActivite As String, plancher As Boolean, plafond As Boolean, murs As Boolean, perimetre As Boolean, autreLieu As String, categItem As String, sousCategItem As String)


        Dim descriptionLieux As String
        Dim noAct As Integer
        Dim temps As Double
        Dim unites As String
        Dim qteAuto As Boolean
        Dim qte As Double
        Dim tempsBool As Boolean

        ' Defaults used when itemKey is empty or "-1": no hours, surface unit, quantity 0,
        ' automatic quantity.
        temps = 0
        unites = UNITESSURFACETXT
        qte = 0
        qteAuto = True

        ' Example: typeActivite "Peinture", itemText "Porte", plafond and murs true gives
        ' "Peinture; Porte; Plafond, Murs, ". The trailing ", " is then cut. With no location at
        ' all, the "; " after itemText is cut instead, giving "Peinture; Porte".
        descriptionLieux = Convert.ToString(typeActivite) + "; "
        descriptionLieux += itemText + "; "

        If plafond Then descriptionLieux += "Plafond, "
        If plancher Then descriptionLieux += "Plancher, "
        If murs Then descriptionLieux += "Murs, "
        If perimetre Then descriptionLieux += "Perimetre, "

        If autreLieu <> "" Then descriptionLieux = descriptionLieux + Convert.ToString(autreLieu) + ", "

        ' Removes the last two characters, which are always a separator (", " or "; "), so the
        ' string is never too short here.
        descriptionLieux = descriptionLieux.Substring(0, descriptionLieux.Length() - 2)

        Dim sqlConnect As New SqliteConnection("URI=file:" + VarGlob.currentDirectory & "\db\projet.db,version=3")
        sqlConnect.Open()
        Dim myCommand As SqliteCommand
        myCommand = sqlConnect.CreateCommand

        ' Stays True until at least one cost line is copied from the item. If it is still True at
        ' the end, two empty default cost lines are written instead.
        tempsBool = True

        Dim sqlConnectItems As New SqliteConnection("URI=file:" + VarGlob.currentDirectory & "\db\items.bdi,version=3")
        sqlConnectItems.Open()
        Dim myCommandItems As SqliteCommand
        Dim searchReaderItems As SqliteDataReader
        myCommandItems = sqlConnectItems.CreateCommand

        ' An empty key or "-1" means the activity has no catalogue item, so both item lookups and
        ' the cost-line copy are skipped.
        If itemKey <> "" And itemKey <> "-1" Then
            'Recherche du temps et unite dans le fichier items.bdi
            myCommandItems.CommandText = "SELECT TempsHeure, Unites FROM TempsItems WHERE NoItem = '" & itemKey.Replace("'", "''") & "'"
            searchReaderItems = myCommandItems.ExecuteReader()

            ' Only the first TempsItems row is used. A missing row or a NULL column gives 0 hours
            ' and an empty unit, which triggers the fallback lookup below.
            If searchReaderItems.Read() Then
                If searchReaderItems("TempsHeure") Is DBNull.Value Then
                    temps = 0
                Else
                    temps = CType(searchReaderItems("TempsHeure"), Double)
                End If

                If searchReaderItems("Unites") Is DBNull.Value Then
                    unites = ""
                Else
                    unites = CType(searchReaderItems("Unites"), String)
                End If
            Else
                temps = 0
                unites = ""
            End If

            searchReaderItems.Close()
            searchReaderItems.Dispose()


            ' Fallback: take the unit of the item's first CoutsItems row. A NULL unit there
            ' becomes the surface unit, but if there is no row at all, unites stays empty.
            If unites = "" Then
                'Recherche de l'unite dans le fichier items.bdi
                myCommandItems.CommandText = "SELECT Unites FROM CoutsItems WHERE NoItem = '" & itemKey.Replace("'", "''") & "'"
                searchReaderItems = myCommandItems.ExecuteReader()

                If searchReaderItems.Read() Then
                    If searchReaderItems("Unites") Is DBNull.Value Then
                        unites = UNITESSURFACETXT
                    Else
                        unites = CType(searchReaderItems("Unites"), String)
                    End If
                End If

                searchReaderItems.Close()
                searchReaderItems.Dispose()
            End If

        End If


        ' Allocation and unit-count items have a fixed quantity of 1 that the surface
        ' recalculation must not overwrite, so they are marked non-automatic.
        If unites = "Alloc." Or unites = "Unité(s)" Then
            qte = 1
            qteAuto = False
        End If

        myCommand.Dispose()

        myCommand = sqlConnect.CreateCommand

        ' Boolean columns are stored as 0 - Convert.ToInt32(flag), so True becomes -1 and False
        ' becomes 0. ajusterQuantiteActivite tests for -1. GenererDesc is written as -1 and all
        ' totals start at 0.
        myCommand.CommandText = "INSERT INTO Activites(NoPiece, NoItem, NomItem, TypeActivite, Description, Plafond, " _
        & "Plancher, Murs, Perimetre, AutreLieu, TotalDivers, TotalMainDOeuvre, TotalMateriel, TotalTotal, " _
        & "QteMat, UnitesMat, CoutUniMat, QteMD, UnitesMD, CoutUniMD, GenererDesc, CategItem, SousCategItem, ST, TempsNbHeuresParUni, " _
        & "TempsUnites, TempsQuantite, TempsQuantiteAuto) " _
        & "VALUES ('" & pieceKey.Replace("'", "''") & "' ,'" & itemKey.Replace("'", "''") & "' ,'" & itemText.Replace("'", "''") & "' ,'" & typeActivite.Replace("'", "''") & "' ,'" & descriptionLieux.Replace("'", "''") & "', " & (0 - Convert.ToInt32(plafond)).ToString() _
        & ", " & (0 - Convert.ToInt32(plancher)).ToString() & ", " & (0 - Convert.ToInt32(murs)).ToString() & ", " & (0 - Convert.ToInt32(perimetre)).ToString() & ", '" & autreLieu.Replace("'", "''") & "',  0, 0, 0, 0, 0,'',0,0, '',0, -1, '" & categItem.Replace("'", "''") & "', '" & sousCategItem.Replace("'", "''") & "', 0," & temps.ToString(formatBD) & ",'" & unites.Replace("'", "''") & "', " _
        & qte.ToString(formatBD) & ", " & (0 - Math.Abs(Convert.ToInt32(qteAuto))).ToString(formatBD) & ")"
        executeTransaction(myCommand)
        myCommand.Dispose()


        myCommand = sqlConnect.CreateCommand

        ' Finds the new row again by piece and description. If other activities of the same piece
        ' share this description, the largest NoActivite among them is kept. If no row matches,
        ' noAct stays 0.
        myCommand.CommandText = "SELECT NoPiece, Description, NoActivite FROM Activites WHERE NoPiece = " & pieceKey & " AND Description = '" & descriptionLieux.Replace("'", "''") & "'"
        Dim myReader As SqliteDataReader = myCommand.ExecuteReader()
        noAct = 0

        While myReader.Read()
            If Convert.ToInt32(myReader("NoActivite")) > noAct Then
                noAct = Convert.ToInt32(myReader("NoActivite"))
            End If
        End While

        myReader.Close()
        myCommand.Dispose()


        myCommand = sqlConnect.CreateCommand
        ' Gives the new activity an Ordre equal to its own NoActivite.
        myCommand.CommandText = "UPDATE Activites SET Ordre = " & noAct.ToString() & " WHERE NoActivite = " & noAct.ToString()
        executeTransaction(myCommand)

        If itemKey <> "" And itemKey <> "-1" Then

            myCommandItems.Dispose()
            myCommandItems = sqlConnectItems.CreateCommand
            ' Copies only the cost lines defined for this item and this activity type. Each copied
            ' line keeps its NoLigne from CoutsItems.
            myCommandItems.CommandText = "SELECT NoLigne, TypeCout, Unites, CoutUnitaire FROM CoutsItems WHERE NoItem = '" & itemKey.Replace("'", "''") & "' AND TypeActivite = '" & typeActivite.Replace("'", "''") & "'"
            searchReaderItems = myCommandItems.ExecuteReader()

            Dim cnt As Integer
            cnt = 0
            While searchReaderItems.Read()
                Dim typeCout As String
                Dim qteCout As Double
                Dim coutTotalCout As Double
                Dim qteAutoCout As Integer
                typeCout = CType(searchReaderItems("TypeCout"), String)
                ' Example: an "Alloc." line with unit cost 250 gets quantity 1, total 250 and
                ' QuantiteAuto 0, so it is kept as entered. Any other unit starts at quantity 0
                ' and total 0 with QuantiteAuto -1, so ajusterQuantiteActivite fills it in later.
                If searchReaderItems("Unites") = "Alloc." Or searchReaderItems("Unites") = "Unité(s)" Then
                    qteCout = 1
                    ' The unit cost is parsed with the French locale, while the INSERT below
                    ' formats it with formatBD.
                    coutTotalCout = qteCout * Convert.ToDouble(searchReaderItems("CoutUnitaire"), VarGlob.frLocaleGlob)
                    qteAutoCout = 0
                Else
                    qteCout = 0
                    coutTotalCout = 0
                    qteAutoCout = -1
                End If

                myCommand.Dispose()
                myCommand = sqlConnect.CreateCommand

                myCommand.CommandText = "INSERT INTO CoutsActivite(NoLigne, NoActivite, TypeCout, Unites, CoutUnitaire, TotalCout, Quantite, QuantiteAuto) VALUES (" & Convert.ToString(searchReaderItems("NoLigne")) & ", " & noAct.ToString() & " ,'" & Convert.ToString(searchReaderItems("TypeCout")).Replace("'", "''") & "', '" & Convert.ToString(searchReaderItems("Unites")).Replace("'", "''") & "', " & Convert.ToString(searchReaderItems("CoutUnitaire"), formatBD) _
                & "," & coutTotalCout.ToString(formatBD) & "," & qteCout.ToString(formatBD) & "," & qteAutoCout.ToString() & ")"
                executeTransaction(myCommand)
                tempsBool = False
                cnt = cnt + 1
            End While

            searchReaderItems.Close()
            searchReaderItems.Dispose()

        End If

        ' When no cost line was copied, a Matériel line (NoLigne 0) and a Main d'oeuvre line
        ' (NoLigne 1) are added, both with unit P.C., zero values and automatic quantity. This way
        ' ajusterQuantiteActivite always finds these two types for such activities.
        If tempsBool Then
            'Inscrit une ligne de cout de materiel et de main d'oeuvre vide
            myCommand.Dispose()
            myCommand = sqlConnect.CreateCommand
            myCommand.CommandText = "INSERT INTO CoutsActivite(NoLigne, NoActivite, TypeCout, Quantite, Unites, CoutUnitaire, TotalCout, QuantiteAuto) VALUES (0, " & noAct.ToString() & " ,'Matériel',0,'P.C.',0,0,-1)"
            executeTransaction(myCommand)
            myCommand.Dispose()
            myCommand = sqlConnect.CreateCommand
            myCommand.CommandText = "INSERT INTO CoutsActivite(NoLigne, NoActivite, TypeCout, Quantite, Unites, CoutUnitaire, TotalCout, QuantiteAuto) VALUES (1, " & noAct.ToString() & " ,'Main d''oeuvre',0,'P.C.',0,0,-1)"
            executeTransaction(myCommand)
        End If

        myCommandItems.Dispose()
        sqlConnectItems.Close()
        sqlConnect.Close()

        myReader.Dispose()
        myCommand.Dispose()
        sqlConnect.Dispose()

    End Sub


    ''' <summary>
    ''' Deletes the Activites row with this key. noActivite is placed in the SQL unquoted, so it
    ''' must be the text of a number.
    ''' </summary>
    Public Sub supprActivite(noActivite As String)

        Dim sqlConnect As New SqliteConnection("URI=file:" + VarGlob.currentDirectory & "\db\projet.db,version=3")
        sqlConnect.Open()
        Dim myCommand As SqliteCommand
        myCommand = sqlConnect.CreateCommand
        myCommand.CommandText = "DELETE FROM Activites WHERE NoActivite = " & noActivite
        executeTransaction(myCommand)
        sqlConnect.Close()
        myCommand.Dispose()
        sqlConnect.Dispose()

    End Sub

    ''' <summary>
    ''' Recalculates an activity's cost lines from the piece's measurements and returns the
    ''' material, labour, miscellaneous and grand totals through the ByRef arguments. The same
    ''' values are also written onto the Activites row. Only lines with QuantiteAuto = -1 and a
    ''' surface, perimeter or hours unit are recalculated, but every line counts in the totals.
    ''' </summary>
    Public Sub ajusterQuantiteActivite(noActivite As Integer, surfPlancher As Double, surfPlafond As Double, surfMurs As Double, perimetre As Double, heuresParUnite As Double, unitesPourHeures As String, _
                                       ByRef qteMat As Double, ByRef unitesMat As String, ByRef coutUniMat As Double, ByRef totalMat As Double, ByRef qteMD As Double, ByRef unitesMD As String, ByRef coutUniMD As Double, ByRef totalMD As Double, ByRef totalDiv As Double, ByRef totalTotal As Double)

        Dim sqlConnect As New SqliteConnection("URI=file:" + VarGlob.currentDirectory & "\db\projet.db,version=3")
        sqlConnect.Open()
        Dim myCommand As SqliteCommand
        myCommand = sqlConnect.CreateCommand
        myCommand.CommandText = "SELECT Plancher, Plafond, Murs, Perimetre FROM Activites WHERE NoActivite = " & noActivite.ToString()
        Dim myReader As SqliteDataReader = myCommand.ExecuteReader
        Dim surfTotale As Double
        surfTotale = 0.0
        Dim periTotal As Double
        periTotal = 0.0

        ' Sums only the surfaces whose flag is stored as -1. Example: Plancher and Murs set, with
        ' surfPlancher 100 and surfMurs 250, gives surfTotale 350. The perimeter is taken whole or
        ' not at all.
        If myReader.Read() Then
            If myReader("Plancher") = -1 Then
                surfTotale += surfPlancher
            End If

            If myReader("Plafond") = -1 Then
                surfTotale += surfPlafond
            End If

            If myReader("Murs") = -1 Then
                surfTotale += surfMurs
            End If

            If myReader("Perimetre") = -1 Then
                periTotal = perimetre
            End If
        End If

        myReader.Close()

        ' Parallel lists: index j of each Id list matches index j of its cost list, and for
        ' surfaces also of listMultSurf.
        Dim listIdSurf As New ArrayList, listIdPer As New ArrayList, listIdTemps As New ArrayList, listCoutTemps As New ArrayList
        Dim listCoutSurf As New ArrayList, listCoutPer As New ArrayList, listMultSurf As New ArrayList

        myCommand.Dispose()
        myCommand = sqlConnect.CreateCommand
        myCommand.CommandText = "SELECT NoLigne, Unites, CoutUnitaire FROM CoutsActivite WHERE NoActivite = " + noActivite.ToString() + " AND (Unites = 'P.C.' OR Unites = 'Verg. ca.' OR Unites ='M. ca.' OR Unites ='P.L.' OR Unites = 'Heures') AND QuantiteAuto = -1 "
        myReader.Dispose()
        myReader = myCommand.ExecuteReader()

        While myReader.Read()
            ' Each selected line goes into one group. "Heures" lines are hours, the three surface
            ' units are surfaces, and any other selected unit is handled as a perimeter line.
            If myReader("Unites") = "Heures" Then
                listIdTemps.Add(myReader("NoLigne"))
                listCoutTemps.Add(myReader("CoutUnitaire"))
            ElseIf myReader("Unites") = UNITESSURFACETXT Or myReader("Unites") = "Verg. ca." Or myReader("Unites") = "M. ca." Then
                ' Multiplier applied to surfTotale for the line's unit; the surface unit itself
                ' uses 1.
                If myReader("Unites") = UNITESSURFACETXT Then
                    listMultSurf.Add(CDec(1.0))
                ElseIf myReader("Unites") = "Verg. ca." Then
                    listMultSurf.Add(CDec(0.111111111111111))
                ElseIf myReader("Unites") = "M. ca." Then
                    listMultSurf.Add(CDec(0.09290304))
                End If
                listIdSurf.Add(myReader("NoLigne"))
                listCoutSurf.Add(myReader("CoutUnitaire"))
            Else
                listIdPer.Add(myReader("NoLigne"))
                listCoutPer.Add(myReader("CoutUnitaire"))
            End If
        End While

        myReader.Close()

        ' Surface lines are updated by NoLigne and NoActivite together, because NoLigne is only
        ' unique within one activity.
        For j As Integer = 0 To listIdSurf.Count() - 1
            myCommand.Dispose()
            myCommand = sqlConnect.CreateCommand
            ' Quantity is the surface times the unit's factor, rounded to 4 places. For example, a
            ' surface of 90 on a "Verg. ca." line gives 90 × 0.111111111111111 = 9.99999999999999,
            ' which is stored as 10. TotalCout multiplies that rounded quantity by the unit cost and
            ' rounds to 2 places.
            myCommand.CommandText = "UPDATE CoutsActivite SET Quantite = " & Math.Round((surfTotale * Convert.ToDouble(listMultSurf(j), VarGlob.frLocaleGlob)), 4).ToString(formatBD) & ", TotalCout = " & Convert.ToString(Math.Round(Math.Round((surfTotale * Convert.ToDouble(listMultSurf(j), VarGlob.frLocaleGlob)), 4) * listCoutSurf(j), 2), formatBD) & " WHERE NoLigne = " & listIdSurf(j).ToString() & " AND NoActivite = " & noActivite.ToString()
            executeTransaction(myCommand)
        Next

        ' Perimeter lines take periTotal unchanged. Example: periTotal 40 and unit cost 2.5 gives
        ' quantity 40 and TotalCout 100.
        For k As Integer = 0 To listIdPer.Count() - 1
            myCommand.Dispose()
            myCommand = sqlConnect.CreateCommand
            myCommand.CommandText = "UPDATE CoutsActivite SET Quantite = " & periTotal.ToString(formatBD) & ", TotalCout = " & Convert.ToString(Math.Round(periTotal * listCoutPer(k), 2), formatBD) & " WHERE NoLigne = " & listIdPer(k).ToString() & " AND NoActivite = " & noActivite.ToString()
            executeTransaction(myCommand)
        Next

        ' Hours lines take heuresParUnite times the measure in unitesPourHeures: the surface, or else
        ' the perimeter.
        Dim qteTemps As Double = convertitSurf(surfTotale, UNITESSURFACETXT, unitesPourHeures)
        ' A zero result, for example when no surface is selected, falls back to the flagged
        ' perimeter converted into the same unit.
        If qteTemps = 0 Then qteTemps = convertitLong(periTotal, UNITESLONGTXT, unitesPourHeures)
        ' Example: a converted quantity of 350 with heuresParUnite 0.02 gives 7 hours. With a cost
        ' of 45 per hour, TotalCout becomes 315.
        qteTemps = Math.Round(qteTemps * heuresParUnite, 4)
        For t As Integer = 0 To listIdTemps.Count() - 1
            myCommand.Dispose()
            myCommand = sqlConnect.CreateCommand
            myCommand.CommandText = "UPDATE CoutsActivite SET Quantite = " & qteTemps.ToString(formatBD) & ", TotalCout = " & Convert.ToString(Math.Round(qteTemps * listCoutTemps(t), 2), formatBD) & " WHERE NoLigne = " & listIdTemps(t).ToString() & " AND NoActivite = " & noActivite.ToString()
            executeTransaction(myCommand)
        Next

        myCommand.Dispose()
        myCommand = sqlConnect.CreateCommand
        myCommand.CommandText = "SELECT Quantite, Unites, CoutUnitaire, TotalCout FROM CoutsActivite WHERE NoActivite = " & noActivite.ToString() & " AND TypeCout = 'Matériel'"
        myReader.Dispose()
        myReader = myCommand.ExecuteReader()

        ' Only the first Matériel line is read. If there is none, the ByRef material values keep
        ' whatever the caller passed in, and those values flow into totalTotal and the final
        ' UPDATE.
        If myReader.Read() Then
            qteMat = CType(myReader("Quantite"), Double)
            unitesMat = ConversionUnites.Abbreviation(CType(myReader("Unites"), String))
            coutUniMat = CType(myReader("CoutUnitaire"), Double)
            totalMat = CType(myReader("TotalCout"), Double)
        End If

        myReader.Close()

        myCommand.Dispose()
        myCommand = sqlConnect.CreateCommand
        ' The doubled quote escapes the apostrophe in "Main d'oeuvre" inside the SQL literal.
        myCommand.CommandText = "SELECT Quantite, Unites, CoutUnitaire, TotalCout FROM CoutsActivite WHERE NoActivite = " & noActivite.ToString() & " AND TypeCout = 'Main d''oeuvre'"
        myReader.Dispose()
        myReader = myCommand.ExecuteReader()

        If myReader.Read() Then
            qteMD = CType(myReader("Quantite"), Double)
            unitesMD = ConversionUnites.Abbreviation(CType(myReader("Unites"), String))
            coutUniMD = CType(myReader("CoutUnitaire"), Double)
            totalMD = CType(myReader("TotalCout"), Double)
        End If

        myReader.Close()

        myCommand.Dispose()
        myCommand = sqlConnect.CreateCommand
        ' Every line that is neither Matériel nor Main d'oeuvre counts as miscellaneous. SUM
        ' returns NULL when there are no such lines, and that case is mapped to 0.
        myCommand.CommandText = "SELECT SUM(TotalCout) as total FROM CoutsActivite WHERE NoActivite = " & noActivite.ToString() & " AND TypeCout <> 'Matériel' AND TypeCout <> 'Main d''oeuvre'"
        myReader.Dispose()
        myReader = myCommand.ExecuteReader()

        If myReader.Read() Then
            If myReader("total") Is DBNull.Value Then
                totalDiv = 0.0
            Else
                totalDiv = CType(myReader("total"), Double)
            End If
        End If

        myReader.Close()

        ' Example: material 120, labour 315 and miscellaneous 40 give totalTotal 475.
        totalTotal = totalMat + totalDiv + totalMD

        myCommand.Dispose()
        myCommand = sqlConnect.CreateCommand

        myCommand.CommandText = "UPDATE Activites SET TotalMateriel = " & totalMat.ToString(formatBD) & ", TotalMainDOeuvre = " & totalMD.ToString(formatBD) & ", TotalDivers = " & totalDiv.ToString(formatBD) & ", TotalTotal = " & totalTotal.ToString(formatBD) & ", QteMat = " & qteMat.ToString(formatBD) & ", UnitesMat = '" & unitesMat.Replace("'", "''") & "', CoutUniMat = " & coutUniMat.ToString(formatBD) & ", QteMD = " & qteMD.ToString(formatBD) & ", UnitesMD = '" & unitesMD.Replace("'", "''") & "', CoutUniMD = " & coutUniMD.ToString(formatBD) & " WHERE NoActivite = " & noActivite.ToString()
        executeTransaction(myCommand)
        sqlConnect.Close()
        myReader.Dispose()
        myCommand.Dispose()

        sqlConnect.Dispose()

    End Sub

    ''' <summary>
    ''' Stores each node's position in the list as OrdreHierarch and the names of its ancestors as
    ''' Ancetres. All updates are sent as a single Begin/Commit script. An empty list writes
    ''' nothing.
    ''' </summary>
    Public Sub setOrdreEtAncetres(ByRef nodesList As ArrayList)

        If nodesList.Count >= 1 Then

            Dim sqlCmd As String
            sqlCmd = "Begin; "

            Dim ancetresStr As String
            For i As Integer = 0 To nodesList.Count() - 1
                ancetresStr = DirectCast(nodesList.Item(i), Infragistics.Win.UltraWinTree.UltraTreeNode).FullPath
                ' The first and last path segments are dropped. Example: "Maison/Etage 1/Cuisine"
                ' becomes " : Etage 1", and Substring(3) removes the leading " : " to give "Etage
                ' 1". Paths with one or two segments give an empty string.
                Dim ancetresArr As String() = ancetresStr.Split("/")
                ancetresStr = ""
                For j As Integer = 1 To ancetresArr.Length() - 2
                    ancetresStr = ancetresStr & " : " & ancetresArr(j)
                Next

                If ancetresStr.Length() > 0 Then
                    ancetresStr = ancetresStr.Substring(3)
                End If

                ' The node Key is used unquoted as NoPiece, so keys must be numeric text.
                sqlCmd = sqlCmd + "UPDATE PiecesEtNiveaux SET OrdreHierarch = " + i.ToString() + ", Ancetres = '" & ancetresStr.Replace("'", "''") & "' " + "WHERE NoPiece = " + DirectCast(nodesList.Item(i), Infragistics.Win.UltraWinTree.UltraTreeNode).Key + "; "

            Next

            sqlCmd = sqlCmd + "Commit;"


            ' This method writes to the file at pathFichier, while the other methods open
            ' projet.db under VarGlob.currentDirectory.
            Dim sqlConnect As New SqliteConnection("URI=file:" + pathFichier + ",version=3")
            sqlConnect.Open()
            Dim myCommand As SqliteCommand
            myCommand = sqlConnect.CreateCommand
            myCommand.CommandText = sqlCmd
            executeTransaction(myCommand)
            sqlConnect.Close()
            myCommand.Dispose()

            sqlConnect.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Writes the project percentages and two flags. The UPDATE has no WHERE clause, so it changes
    ''' every row of AutresProprietes. Flags are stored as -1 for true and 0 for false.
    ''' </summary>
    Public Sub setAutresProprietes(pourcentProfit As Double, pourcentAdmin As Double, pourcentTaxes As Double, pourcentDepr As Double, pourcentFrais As Double, taxesMd As Boolean, includeFeesInUnitCost As Boolean)

        Dim sqlConnect As New SqliteConnection("URI=file:" + VarGlob.currentDirectory & "\db\projet.db,version=3")
        sqlConnect.Open()

        Dim myCommand As SqliteCommand
        myCommand = sqlConnect.CreateCommand

        myCommand.CommandText = "UPDATE AutresProprietes SET PourcentProfit = " & pourcentProfit.ToString(formatBD) _
            & ", PourcentAdmin = " & pourcentAdmin.ToString(formatBD) & ", PourcentDepr = " & pourcentDepr.ToString(formatBD) _
            & ", PourcentTaxes = " & pourcentTaxes.ToString(formatBD) & ", PourcentFrais = " & pourcentFrais.ToString(formatBD) _
            & ", TaxesMD = " & (0 - Math.Abs(Convert.ToInt32(taxesMd))).ToString(formatBD) & ", includeFeesInUnitCost = " & (0 - Math.Abs(Convert.ToInt32(includeFeesInUnitCost))).ToString(formatBD)

        executeTransaction(myCommand)

        sqlConnect.Close()
        myCommand.Dispose()
        sqlConnect.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the item bar from BarreItems in two passes: the first creates one group per
    ''' category and shows its tab, and the second adds each item to its group. The second pass
    ''' needs the groups from the first, so the order cannot change.
    ''' </summary>
    Public Sub getListeItems(ByRef listeItemsTabs As UltraTabControl, ByRef listeItems As UltraExplorerBar)

        listeItems.Groups.Clear()

        Dim i As Integer

        'Rend invisible tous les onglets de categories
        For i = 0 To listeItemsTabs.Tabs.Count - 1 Step 1
            ' All tabs are hidden first, so only categories present in BarreItems end up visible.
            listeItemsTabs.Tabs.Item(i).Visible = False
        Next

        'Cree toutes les categories et rend visibles les onglets necessaires
        Dim sqlConnect As New SqliteConnection("URI=file:" + VarGlob.currentDirectory & "\db\projet.db,version=3")
        sqlConnect.Open()
        Dim myCommand As SqliteCommand
        myCommand = sqlConnect.CreateCommand
        myCommand.CommandText = "SELECT DISTINCT NoCategItem, CategItem FROM BarreItems ORDER BY CategItem ASC"
        Dim myReader As SqliteDataReader = myCommand.ExecuteReader
        While myReader.Read()

            listeItems.Groups.Add(Convert.ToString(myReader("NoCategItem")))
            listeItems.Groups(Convert.ToString(myReader("NoCategItem"))).Text = CType(myReader("CategItem"), String)
            ' Tabs are looked up by the NoCategItem key, so a tab with that key must already exist
            ' in the control.
            listeItemsTabs.Tabs(Convert.ToString(myReader("NoCategItem"))).Visible = True
            listeItemsTabs.Tabs(Convert.ToString(myReader("NoCategItem"))).Text = (" " + myReader("CategItem"))

        End While

        myReader.Close()
        myCommand.Dispose()

        'Ajoute chaque item à la barre et l'assigne à sa categorie
        myCommand = sqlConnect.CreateCommand
        myCommand.CommandText = "SELECT * FROM BarreItems ORDER BY CategItem ASC, " _
            & " NomItem ASC"
        myReader.Dispose()
        myReader = myCommand.ExecuteReader()

        While myReader.Read()

            listeItems.Groups(Convert.ToString(myReader("NoCategItem"))).Items.Add(New UltraExplorerBarItem(CType(myReader("NoItem"), String)))
            listeItems.Groups(Convert.ToString(myReader("NoCategItem"))).Items(myReader("NoItem")).Text = myReader("NomItem")
            ' The Tag array has five slots, indices 0 to 4. It uses the same layout as in
            ' ajoutItemBarre: activity type, subcategory, supply quantity and supply units. NULLs
            ' are replaced with an empty string or 0.
            Dim valuesObject(4) As Object
            valuesObject(0) = myReader("TypeActivite")
            If myReader("SousCategItem") Is DBNull.Value Then
                valuesObject(1) = ""
            Else
                valuesObject(1) = myReader("SousCategItem")
            End If
            If myReader("FournitQte") Is DBNull.Value Then
                valuesObject(2) = 0
            Else
                valuesObject(2) = myReader("FournitQte")
            End If
            If myReader("FournitUnites") Is DBNull.Value Then
                valuesObject(3) = ""
            Else
                valuesObject(3) = myReader("FournitUnites")
            End If
            listeItems.Groups(Convert.ToString(myReader("NoCategItem"))).Items(myReader("NoItem")).tag = valuesObject
        End While

        myReader.Close()
        sqlConnect.Close()

        myReader.Dispose()
        myCommand.Dispose()
        sqlConnect.Dispose()

    End Sub

    ''' <summary>
    ''' Adds one item to the bar and to BarreItems. A missing category group is created, its tab is
    ''' shown, and both are selected. An item whose key already exists in the group changes nothing,
    ''' neither in the bar nor in the database.
    ''' </summary>
    Public Sub ajoutItemBarre(typeActivite As String, ByRef listeItemsTabs As UltraTabControl, listeItems As UltraExplorerBar, noItem As String, nomItem As String, noCategItem As String, categItem As String _
                              , sousCategItem As String, fournitQte As Double, fournitUnites As String)


        If Not listeItems.Groups.Exists(noCategItem) Then

            listeItems.Groups.Add(noCategItem)
            listeItems.Groups(noCategItem).Text = categItem
            listeItemsTabs.Tabs(noCategItem).Visible = True
            listeItemsTabs.Tabs(noCategItem).Text = " " & categItem
            listeItems.SelectedGroup = listeItems.Groups(noCategItem)
            listeItemsTabs.SelectedTab = listeItemsTabs.Tabs(noCategItem)

        End If

        ' The database insert happens only inside this block, so BarreItems gets a row only for
        ' items that were new in the bar.
        If Not listeItems.Groups(noCategItem).Items.Exists(noItem) Then

            listeItems.Groups(noCategItem).Items.Add(noItem)
            listeItems.Groups(noCategItem).Items(noItem).Text = nomItem
            'insérer le type d'activité, la souscategorie et les fournitures
            Dim listValues(4) As Object
            listValues(0) = typeActivite
            listValues(1) = sousCategItem
            listValues(2) = fournitQte
            listValues(3) = fournitUnites
            listeItems.Groups(noCategItem).Items(noItem).Tag = listValues

            'Ajoute l'item à la BD
            Dim sqlConnect As New SqliteConnection("URI=file:" + VarGlob.currentDirectory & "\db\projet.db,version=3")
            sqlConnect.Open()

            Dim myCommand As SqliteCommand
            myCommand = sqlConnect.CreateCommand


            ' noCategItem is inserted unquoted, so it must be numeric text. fournitQte is
            ' formatted with formatBD like the other numbers written to the database.
            myCommand.CommandText = "INSERT INTO BarreItems(NoItem, NomItem, NoCategItem, CategItem, TypeActivite, SousCategItem," _
                & " FournitQte, FournitUnites) VALUES('" & noItem.Replace("'", "''") & "', '" & nomItem.Replace("'", "''") & "', " & noCategItem _
                & ",'" & categItem.Replace("'", "''") & "', '" & typeActivite.Replace("'", "''") & "', '" & sousCategItem.Replace("'", "''") & "', " & fournitQte.ToString(formatBD) & ",'" _
                & fournitUnites.Replace("'", "''") & "')"

            executeTransaction(myCommand)
            sqlConnect.Close()
            myCommand.Dispose()
            sqlConnect.Dispose()

        End If


    End Sub


End Class
